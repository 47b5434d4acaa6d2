<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class FormMain
    Inherits System.Windows.Forms.Form

    Public TextBoxResistance() As Global.System.Windows.Forms.TextBox
    Public TextBox0_5V() As Global.System.Windows.Forms.TextBox
    Public TextBox0_32V() As Global.System.Windows.Forms.TextBox
    Public TextBoxCurrent4_20mA() As Global.System.Windows.Forms.TextBox
    Public LabelButtonStatus() As Global.System.Windows.Forms.Label
    Public ComboBoxStatusLightColor() As Global.System.Windows.Forms.ComboBox
    Public ComboBoxStatusLightControl() As Global.System.Windows.Forms.ComboBox
    Public RGB_red() As Global.System.Windows.Forms.NumericUpDown
    Public RGB_green() As Global.System.Windows.Forms.NumericUpDown
    Public RGB_blue() As Global.System.Windows.Forms.NumericUpDown
    Public RGB_LED() As Global.System.Windows.Forms.PictureBox
    Public CurrentComPortWaveShare As String
    Public CheckBoxRGBLED() As Global.System.Windows.Forms.CheckBox
    Public LabelRGBredValue() As Global.System.Windows.Forms.Label
    Public LabelRGBgreenValue() As Global.System.Windows.Forms.Label
    Public LabelRGBblueValue() As Global.System.Windows.Forms.Label
    Public GroupBoxRGBvalue() As Global.System.Windows.Forms.GroupBox

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents GroupBox3 As GroupBox
    Friend WithEvents ProgressBarTX As ProgressBar
    Friend WithEvents ProgressBarRX As ProgressBar
    Friend WithEvents Label2 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents MenuStrip1 As MenuStrip
    Friend WithEvents FileToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ExitToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents TimerECOMdetect As Timer
    Friend WithEvents TimerTX As Timer
    Friend WithEvents TimerCANrx As Timer
    Friend WithEvents GroupBox2 As GroupBox
    Friend WithEvents ProgressBar1 As ProgressBar
    Friend WithEvents LabelButton1value As Label
    Friend WithEvents Label8 As Label
    Friend WithEvents Label7 As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents TabControl1 As TabControl
    Friend WithEvents TabPage1 As TabPage
    Friend WithEvents ComboBoxBackLightColorTop As ComboBox
    Friend WithEvents Label9 As Label
    Friend WithEvents LabelBasicBrightness As Label
    Friend WithEvents Label10 As Label
    Friend WithEvents HScrollBar1 As HScrollBar
    Friend WithEvents ComboBox6 As ComboBox
    Friend WithEvents Label15 As Label
    Friend WithEvents ComboBox5 As ComboBox
    Friend WithEvents Label14 As Label
    Friend WithEvents ComboBox4 As ComboBox
    Friend WithEvents Label13 As Label
    Friend WithEvents ComboBox3 As ComboBox
    Friend WithEvents Label12 As Label
    Friend WithEvents ComboBox2 As ComboBox
    Friend WithEvents Label11 As Label
    Friend WithEvents LabelBasicTXdata1 As Label
    Friend WithEvents GroupBox5 As GroupBox
    Friend WithEvents ComboBox7 As ComboBox
    Friend WithEvents Label16 As Label
    Friend WithEvents GroupBox4 As GroupBox
    Friend WithEvents LabelBasicTXdata3 As Label
    Friend WithEvents ComboBox11 As ComboBox
    Friend WithEvents Label20 As Label
    Friend WithEvents ComboBox10 As ComboBox
    Friend WithEvents Label19 As Label
    Friend WithEvents ComboBox9 As ComboBox
    Friend WithEvents Label18 As Label
    Friend WithEvents ComboBox8 As ComboBox
    Friend WithEvents Label17 As Label
    Friend WithEvents ColorDialog1 As ColorDialog
    Friend WithEvents Label1 As Label
    Friend WithEvents ComboBoxECOMselect As ComboBox
    Friend WithEvents ButtonOpenCOMs As Button
    Friend WithEvents ButtonCloseCOMs As Button
    Friend WithEvents TabControlCANinterface As TabControl
    Friend WithEvents TabPageECOMinterface As TabPage
    Friend WithEvents TabPageWaveShareInterface As TabPage
    Friend WithEvents ButtonRefreshCOMportsWaveShare As Button
    Friend WithEvents ComboBoxCOMportsWaveShare As ComboBox
    Friend WithEvents TextBoxcurrentCOMportWaveShare As TextBox
    Friend WithEvents Label27 As Label
    Friend WithEvents Label35 As Label
    Friend WithEvents SerialPort1 As IO.Ports.SerialPort
    Friend WithEvents Label36 As Label
    Friend WithEvents Label37 As Label
    Friend WithEvents Label53 As Label
    Friend WithEvents Label54 As Label
    Friend WithEvents Label51 As Label
    Friend WithEvents Label52 As Label
    Friend WithEvents Label49 As Label
    Friend WithEvents Label50 As Label
    Friend WithEvents Label47 As Label
    Friend WithEvents Label48 As Label
    Friend WithEvents Label45 As Label
    Friend WithEvents Label46 As Label
    Friend WithEvents Label43 As Label
    Friend WithEvents Label44 As Label
    Friend WithEvents Label42 As Label
    Friend WithEvents Label41 As Label
    Friend WithEvents Label40 As Label
    Friend WithEvents Label39 As Label
    Friend WithEvents Label38 As Label
    Friend WithEvents Label56 As Label
    Friend WithEvents ComboBoxBackLightColorBottom As ComboBox
    Friend WithEvents Label55 As Label
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents ComboBox1 As ComboBox
    Friend WithEvents Label57 As Label
    Friend WithEvents ComboBox12 As ComboBox
    Friend WithEvents Label58 As Label
    Friend WithEvents Label63 As Label
    Friend WithEvents ComboBox17 As ComboBox
    Friend WithEvents Label62 As Label
    Friend WithEvents ComboBox16 As ComboBox
    Friend WithEvents Label61 As Label
    Friend WithEvents ComboBox15 As ComboBox
    Friend WithEvents Label60 As Label
    Friend WithEvents ComboBox14 As ComboBox
    Friend WithEvents Label59 As Label
    Friend WithEvents ComboBox13 As ComboBox
    Friend WithEvents Label64 As Label
    Friend WithEvents ComboBox18 As ComboBox
    Friend WithEvents LabelBasicTXdata2 As Label
    Friend WithEvents GroupBox21 As GroupBox
    Friend WithEvents ComboBox19 As ComboBox
    Friend WithEvents Label65 As Label
    Friend WithEvents LabelBasicTXdata4 As Label
    Friend WithEvents ComboBox20 As ComboBox
    Friend WithEvents Label67 As Label
    Friend WithEvents ComboBox21 As ComboBox
    Friend WithEvents Label68 As Label
    Friend WithEvents ComboBox22 As ComboBox
    Friend WithEvents Label69 As Label
    Friend WithEvents ComboBox23 As ComboBox
    Friend WithEvents Label70 As Label
    Friend WithEvents ComboBox24 As ComboBox
    Friend WithEvents Label71 As Label
    Friend WithEvents TabPage2 As TabPage
    Friend WithEvents GroupBox6 As GroupBox
    Friend WithEvents CheckBox3 As CheckBox
    Friend WithEvents GroupBox23 As GroupBox
    Friend WithEvents Label21 As Label
    Friend WithEvents CheckBox2 As CheckBox
    Friend WithEvents CheckBox1 As CheckBox
    Friend WithEvents CheckBox13 As CheckBox
    Friend WithEvents GroupBox27 As GroupBox
    Friend WithEvents Label25 As Label
    Friend WithEvents CheckBox14 As CheckBox
    Friend WithEvents CheckBox15 As CheckBox
    Friend WithEvents CheckBox10 As CheckBox
    Friend WithEvents GroupBox26 As GroupBox
    Friend WithEvents Label24 As Label
    Friend WithEvents CheckBox11 As CheckBox
    Friend WithEvents CheckBox12 As CheckBox
    Friend WithEvents CheckBox7 As CheckBox
    Friend WithEvents GroupBox25 As GroupBox
    Friend WithEvents Label23 As Label
    Friend WithEvents CheckBox8 As CheckBox
    Friend WithEvents CheckBox9 As CheckBox
    Friend WithEvents CheckBox4 As CheckBox
    Friend WithEvents GroupBox24 As GroupBox
    Friend WithEvents Label22 As Label
    Friend WithEvents CheckBox5 As CheckBox
    Friend WithEvents CheckBox6 As CheckBox
    Friend WithEvents Label29 As Label
    Friend WithEvents Label28 As Label
    Friend WithEvents Label26 As Label
    Friend WithEvents HScrollBarBlue As HScrollBar
    Friend WithEvents HScrollBarGreen As HScrollBar
    Friend WithEvents HScrollBarRed As HScrollBar
    Friend WithEvents GroupBox28 As GroupBox
    Friend WithEvents GroupBox34 As GroupBox
    Friend WithEvents Label81 As Label
    Friend WithEvents Label82 As Label
    Friend WithEvents Label83 As Label
    Friend WithEvents GroupBox33 As GroupBox
    Friend WithEvents Label78 As Label
    Friend WithEvents Label79 As Label
    Friend WithEvents Label80 As Label
    Friend WithEvents GroupBox32 As GroupBox
    Friend WithEvents Label75 As Label
    Friend WithEvents Label76 As Label
    Friend WithEvents Label77 As Label
    Friend WithEvents GroupBox31 As GroupBox
    Friend WithEvents Label72 As Label
    Friend WithEvents Label73 As Label
    Friend WithEvents Label74 As Label
    Friend WithEvents GroupBox30 As GroupBox
    Friend WithEvents Label33 As Label
    Friend WithEvents Label34 As Label
    Friend WithEvents Label66 As Label
    Friend WithEvents GroupBox29 As GroupBox
    Friend WithEvents Label32 As Label
    Friend WithEvents Label31 As Label
    Friend WithEvents Label30 As Label
    Friend WithEvents GroupBox43 As GroupBox
    Friend WithEvents Label108 As Label
    Friend WithEvents Label109 As Label
    Friend WithEvents Label110 As Label
    Friend WithEvents GroupBox41 As GroupBox
    Friend WithEvents GroupBox42 As GroupBox
    Friend WithEvents Label105 As Label
    Friend WithEvents Label106 As Label
    Friend WithEvents Label107 As Label
    Friend WithEvents Label102 As Label
    Friend WithEvents Label103 As Label
    Friend WithEvents Label104 As Label
    Friend WithEvents GroupBox40 As GroupBox
    Friend WithEvents Label99 As Label
    Friend WithEvents Label100 As Label
    Friend WithEvents Label101 As Label
    Friend WithEvents GroupBox39 As GroupBox
    Friend WithEvents Label96 As Label
    Friend WithEvents Label97 As Label
    Friend WithEvents Label98 As Label
    Friend WithEvents GroupBox38 As GroupBox
    Friend WithEvents Label93 As Label
    Friend WithEvents Label94 As Label
    Friend WithEvents Label95 As Label
    Friend WithEvents GroupBox37 As GroupBox
    Friend WithEvents Label90 As Label
    Friend WithEvents Label91 As Label
    Friend WithEvents Label92 As Label
    Friend WithEvents GroupBox36 As GroupBox
    Friend WithEvents Label87 As Label
    Friend WithEvents Label88 As Label
    Friend WithEvents Label89 As Label
    Friend WithEvents GroupBox35 As GroupBox
    Friend WithEvents Label84 As Label
    Friend WithEvents Label85 As Label
    Friend WithEvents Label86 As Label
End Class
