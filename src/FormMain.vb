' Builds a form that sends backlight, status-light and RGB LED settings as extended CAN messages
' and polls for received frames, through the interface named in InterfaceType. FormMain_Load
' gathers the designer controls into indexed arrays, builds the RGB value tab and reads the saved
' interface and serial port. The open and close buttons, TimerTX_Tick and TimerCANrx_Tick each
' branch on InterfaceType and act only while COMstatus is true, except TimerECOMdetect_Tick, which
' searches only while it is false. Every transmit loads the shared CANtx fields first and then
' calls a transmit routine that reads them as they stand, so the fields must be set before each
' call. Choices are kept with SaveSetting under the "CANkeyPad control" name and read back with
' GetSetting.
Imports Microsoft.VisualBasic.FileIO
Imports Microsoft.Win32

Partial Public Class FormMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Holds "Ecom", "WaveShare" or "MurphyUK" once SetCurrentCOMsMode has run. Every branch
    ''' compares it case-sensitively with these exact strings, so a value such as "ECOM", the form
    ''' kept in settings, would match none of them.
    ''' </summary>
    Public InterfaceType As String = "Ecom"

    ''' <summary>
    ''' Colour levels for each LED, set by the red, green and blue sliders and sent while tab index
    ''' 2 is showing. A bound of 15 gives 16 elements, but only indexes 0 to 14 are read or written
    ''' here.
    ''' </summary>
    Public LedRedValue(15) As Byte
    Public LedGreenValue(15) As Byte
    Public LedBlueValue(15) As Byte

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub ButtonOpenCOMs_Click(sender As Object, e As EventArgs) Handles ButtonOpenCOMs.Click
        ' Disabling first stops a second click from starting another open while this one runs. The
        ' button is enabled again below only if the open fails.
        ButtonOpenCOMs.Enabled = False
        ' The interface chosen on its tab takes effect here, so Close COMs still closes the open one.
        SetCurrentCOMsMode()
        If InterfaceType = "Ecom" Then
            OpenCANcomsECOM()
        ElseIf InterfaceType = "WaveShare" Then
            OpenCANcomsWaveShare()
        End If
        ' COMstatus is read after the open routine returns, so it reflects this attempt. On
        ' success only Close COMs is enabled, so the two buttons are never both active.
        If COMstatus = True Then
            ButtonCloseCOMs.Enabled = True
        Else
            ButtonOpenCOMs.Enabled = True
        End If

    End Sub

    Private Sub ButtonCloseCOMs_Click(sender As Object, e As EventArgs) Handles ButtonCloseCOMs.Click
        ButtonCloseCOMs.Enabled = False
        ' Closes through the interface set at the last open. Open COMs is enabled again whatever
        ' the close routine did.
        If InterfaceType = "Ecom" Then
            CloseCANcomsECOM()
        ElseIf InterfaceType = "WaveShare" Then
            CloseCANcomsWaveShare()
        End If
        ButtonOpenCOMs.Enabled = True

    End Sub

    Private Sub FormMain_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Both timers start at load. Their ticks check COMstatus themselves, so detection runs
        ' only while disconnected and reception is polled only while connected.
        TimerECOMdetect.Enabled = True
        TimerCANrx.Enabled = True

        ' Item positions are the colour codes sent: Off 0, Red 1, Amber 2, Green 3, Blue 4, Yellow
        ' 5, Purple 6, Cyan 7, White 8. Reordering or inserting items changes what is transmitted.
        ' The top list starts at Red.
        ComboBoxBackLightColorTop.Items.Clear()
        ComboBoxBackLightColorTop.Items.Add("Off")
        ComboBoxBackLightColorTop.Items.Add("Red")
        ComboBoxBackLightColorTop.Items.Add("Amber")
        ComboBoxBackLightColorTop.Items.Add("Green")
        ComboBoxBackLightColorTop.Items.Add("Blue")
        ComboBoxBackLightColorTop.Items.Add("Yellow")
        ComboBoxBackLightColorTop.Items.Add("Purple")
        ComboBoxBackLightColorTop.Items.Add("Cyan")
        ComboBoxBackLightColorTop.Items.Add("White")
        ComboBoxBackLightColorTop.SelectedIndex = 1
        ' The lists take no typed text, so each keeps a selection for TimerTX_Tick to send.
        ComboBoxBackLightColorTop.DropDownStyle = ComboBoxStyle.DropDownList

        ComboBoxBackLightColorBottom.Items.Clear()
        ComboBoxBackLightColorBottom.Items.Add("Off")
        ComboBoxBackLightColorBottom.Items.Add("Red")
        ComboBoxBackLightColorBottom.Items.Add("Amber")
        ComboBoxBackLightColorBottom.Items.Add("Green")
        ComboBoxBackLightColorBottom.Items.Add("Blue")
        ComboBoxBackLightColorBottom.Items.Add("Yellow")
        ComboBoxBackLightColorBottom.Items.Add("Purple")
        ComboBoxBackLightColorBottom.Items.Add("Cyan")
        ComboBoxBackLightColorBottom.Items.Add("White")
        ' The bottom list starts at Green, index 3.
        ComboBoxBackLightColorBottom.SelectedIndex = 3
        ComboBoxBackLightColorBottom.DropDownStyle = ComboBoxStyle.DropDownList

        ' Array order, not the designer numbering, decides which message byte each list feeds:
        ' entries 0 to 5 go to the first message and 6 to 11 to the second.
        ReDim ComboBoxStatusLightColor(11)
        ComboBoxStatusLightColor(0) = ComboBox2
        ComboBoxStatusLightColor(1) = ComboBox3
        ComboBoxStatusLightColor(2) = ComboBox4
        ComboBoxStatusLightColor(3) = ComboBox5
        ComboBoxStatusLightColor(4) = ComboBox6

        ComboBoxStatusLightColor(5) = ComboBox12
        ComboBoxStatusLightColor(6) = ComboBox13
        ComboBoxStatusLightColor(7) = ComboBox14
        ComboBoxStatusLightColor(8) = ComboBox15
        ComboBoxStatusLightColor(9) = ComboBox16

        ComboBoxStatusLightColor(10) = ComboBox17
        ComboBoxStatusLightColor(11) = ComboBox18

        For X As Integer = 0 To 11
            ComboBoxStatusLightColor(X).Items.Clear()
            ComboBoxStatusLightColor(X).Items.Add("Off")
            ComboBoxStatusLightColor(X).Items.Add("Red")
            ComboBoxStatusLightColor(X).Items.Add("Amber")
            ComboBoxStatusLightColor(X).Items.Add("Green")
            ComboBoxStatusLightColor(X).Items.Add("Blue")
            ComboBoxStatusLightColor(X).Items.Add("Yellow")
            ComboBoxStatusLightColor(X).Items.Add("Purple")
            ComboBoxStatusLightColor(X).Items.Add("Cyan")
            ComboBoxStatusLightColor(X).Items.Add("White")
            ComboBoxStatusLightColor(X).SelectedIndex = 1
            ComboBoxStatusLightColor(X).DropDownStyle = ComboBoxStyle.DropDownList
        Next

        ' Entry N sets the mode of the same channel N whose colour ComboBoxStatusLightColor(N)
        ' holds.
        ReDim ComboBoxStatusLightControl(11)
        ComboBoxStatusLightControl(0) = ComboBox7
        ComboBoxStatusLightControl(1) = ComboBox8
        ComboBoxStatusLightControl(2) = ComboBox9
        ComboBoxStatusLightControl(3) = ComboBox10
        ComboBoxStatusLightControl(4) = ComboBox11

        ComboBoxStatusLightControl(5) = ComboBox1
        ComboBoxStatusLightControl(6) = ComboBox24
        ComboBoxStatusLightControl(7) = ComboBox23
        ComboBoxStatusLightControl(8) = ComboBox22
        ComboBoxStatusLightControl(9) = ComboBox21

        ComboBoxStatusLightControl(10) = ComboBox20
        ComboBoxStatusLightControl(11) = ComboBox19

        ' Mode codes are item positions: Off 0, On 1, Flash 1Hz 2, Flash 5Hz 3. Each channel
        ' starts at Off.
        For X As Integer = 0 To 11
            ComboBoxStatusLightControl(X).Items.Clear()
            ComboBoxStatusLightControl(X).Items.Add("Off")
            ComboBoxStatusLightControl(X).Items.Add("On")
            ComboBoxStatusLightControl(X).Items.Add("Flash 1Hz")
            ComboBoxStatusLightControl(X).Items.Add("Flash 5Hz")
            ComboBoxStatusLightControl(X).SelectedIndex = 0
            ComboBoxStatusLightControl(X).DropDownStyle = ComboBoxStyle.DropDownList
        Next

        ' Index X picks which LedRedValue, LedGreenValue and LedBlueValue entry the sliders change
        ' when this box is checked, so the order here must match the label and group arrays below.
        ReDim CheckBoxRGBLED(14)
        CheckBoxRGBLED(0) = CheckBox1
        CheckBoxRGBLED(1) = CheckBox6
        CheckBoxRGBLED(2) = CheckBox9
        CheckBoxRGBLED(3) = CheckBox12
        CheckBoxRGBLED(4) = CheckBox15

        CheckBoxRGBLED(5) = CheckBox2
        CheckBoxRGBLED(6) = CheckBox5
        CheckBoxRGBLED(7) = CheckBox8
        CheckBoxRGBLED(8) = CheckBox11
        CheckBoxRGBLED(9) = CheckBox14

        CheckBoxRGBLED(10) = CheckBox3
        CheckBoxRGBLED(11) = CheckBox4
        CheckBoxRGBLED(12) = CheckBox7
        CheckBoxRGBLED(13) = CheckBox10
        CheckBoxRGBLED(14) = CheckBox13

        ReDim GroupBoxRGBvalue(14)
        GroupBoxRGBvalue(0) = GroupBox39
        GroupBoxRGBvalue(1) = GroupBox40
        GroupBoxRGBvalue(2) = GroupBox41
        GroupBoxRGBvalue(3) = GroupBox42
        GroupBoxRGBvalue(4) = GroupBox43

        GroupBoxRGBvalue(5) = GroupBox34
        GroupBoxRGBvalue(6) = GroupBox35
        GroupBoxRGBvalue(7) = GroupBox36
        GroupBoxRGBvalue(8) = GroupBox37
        GroupBoxRGBvalue(9) = GroupBox38

        GroupBoxRGBvalue(10) = GroupBox29
        GroupBoxRGBvalue(11) = GroupBox30
        GroupBoxRGBvalue(12) = GroupBox31
        GroupBoxRGBvalue(13) = GroupBox32
        GroupBoxRGBvalue(14) = GroupBox33

        For X As Integer = 0 To 14
            ' Str puts a leading space before a positive number, so the captions read "LED 1" to
            ' "LED 15".
            GroupBoxRGBvalue(X).Text = "LED" & Str(X + 1)
        Next

        ' The red, green and blue labels at one index show the same LED, and UpdateRGBLEDvalues
        ' refreshes them.
        ReDim LabelRGBredValue(14)
        LabelRGBredValue(0) = Label98
        LabelRGBredValue(1) = Label101
        LabelRGBredValue(2) = Label104
        LabelRGBredValue(3) = Label107
        LabelRGBredValue(4) = Label110

        LabelRGBredValue(5) = Label83
        LabelRGBredValue(6) = Label86
        LabelRGBredValue(7) = Label89
        LabelRGBredValue(8) = Label92
        LabelRGBredValue(9) = Label95

        LabelRGBredValue(10) = Label30
        LabelRGBredValue(11) = Label66
        LabelRGBredValue(12) = Label74
        LabelRGBredValue(13) = Label77
        LabelRGBredValue(14) = Label80

        ReDim LabelRGBgreenValue(14)
        LabelRGBgreenValue(0) = Label97
        LabelRGBgreenValue(1) = Label100
        LabelRGBgreenValue(2) = Label103
        LabelRGBgreenValue(3) = Label106
        LabelRGBgreenValue(4) = Label109

        LabelRGBgreenValue(5) = Label82
        LabelRGBgreenValue(6) = Label85
        LabelRGBgreenValue(7) = Label88
        LabelRGBgreenValue(8) = Label91
        LabelRGBgreenValue(9) = Label94

        LabelRGBgreenValue(10) = Label31
        LabelRGBgreenValue(11) = Label34
        LabelRGBgreenValue(12) = Label73
        LabelRGBgreenValue(13) = Label76
        LabelRGBgreenValue(14) = Label79

        ReDim LabelRGBblueValue(14)
        LabelRGBblueValue(0) = Label96
        LabelRGBblueValue(1) = Label99
        LabelRGBblueValue(2) = Label102
        LabelRGBblueValue(3) = Label105
        LabelRGBblueValue(4) = Label108

        LabelRGBblueValue(5) = Label81
        LabelRGBblueValue(6) = Label84
        LabelRGBblueValue(7) = Label87
        LabelRGBblueValue(8) = Label90
        LabelRGBblueValue(9) = Label93

        LabelRGBblueValue(10) = Label32
        LabelRGBblueValue(11) = Label33
        LabelRGBblueValue(12) = Label72
        LabelRGBblueValue(13) = Label75
        LabelRGBblueValue(14) = Label78

        ReDim LabelButtonStatus(11)
        LabelButtonStatus(0) = Label36
        LabelButtonStatus(1) = Label38
        LabelButtonStatus(2) = Label39
        LabelButtonStatus(3) = Label40
        LabelButtonStatus(4) = Label41

        LabelButtonStatus(5) = Label42
        LabelButtonStatus(6) = Label43
        LabelButtonStatus(7) = Label45
        LabelButtonStatus(8) = Label47
        LabelButtonStatus(9) = Label49

        LabelButtonStatus(10) = Label51
        LabelButtonStatus(11) = Label53

        ' The RGB value tab, index 1 of TabControl1: for each LED a picture, which opens the colour
        ' dialog on a double-click, and its red, green and blue values, which TimerTX sends.
        ReDim RGB_LED(14)
        ReDim RGB_red(14)
        ReDim RGB_green(14)
        ReDim RGB_blue(14)
        Dim TabPageRGBvalues As New TabPage("RGB LED values")
        For X As Integer = 0 To 14
            ' Five LEDs per row, with the column X Mod 5 and the row X \ 5, spaced 230 and 170
            ' pixels apart. For example, X = 7 gives column 2 and row 1, which places the picture
            ' at (480, 190).
            RGB_LED(X) = New PictureBox With {.BackColor = Color.Black, .BorderStyle = BorderStyle.FixedSingle,
                .Location = New Point(20 + (X Mod 5) * 230, 20 + (X \ 5) * 170), .Size = New Size(80, 80)}
            AddHandler RGB_LED(X).DoubleClick, AddressOf RGB_LED_doubleClick
            ' NumericUpDown starts at a minimum of 0, so with a maximum of 255 each value fits the
            ' message byte it fills. The three boxes stack to the right of the picture, 5 pixels
            ' apart.
            RGB_red(X) = New NumericUpDown With {.Maximum = 255, .Width = 60,
                .Location = New Point(RGB_LED(X).Right + 10, RGB_LED(X).Top)}
            RGB_green(X) = New NumericUpDown With {.Maximum = 255, .Width = 60,
                .Location = New Point(RGB_red(X).Left, RGB_red(X).Bottom + 5)}
            RGB_blue(X) = New NumericUpDown With {.Maximum = 255, .Width = 60,
                .Location = New Point(RGB_red(X).Left, RGB_green(X).Bottom + 5)}
            TabPageRGBvalues.Controls.AddRange({RGB_LED(X), RGB_red(X), RGB_green(X), RGB_blue(X)})
        Next
        ' Inserting at position 1 moves the tab that was at 1, and those after it, one place on.
        ' TimerTX_Tick's index 1 is therefore this tab, and its index 2 is the tab that was at 1.
        TabControl1.TabPages.Insert(1, TabPageRGBvalues)

        ' Reads the saved port before CheckForAvailableCOMports runs, because that method compares
        ' each port with CurrentComPortWaveShare to reselect it.
        SetCurrentCOMsMode()

        Call CheckForAvailableCOMports()

    End Sub

    Sub SetCurrentCOMsMode()
        ' GetSetting reads the per-user Visual Basic settings store and returns "COM1" when
        ' nothing is saved.
        CurrentComPortWaveShare = GetSetting("CANkeyPad control", "Settings", "USB Com Port WaveShare", "COM1")
        TextBoxcurrentCOMportWaveShare.Text = CurrentComPortWaveShare

        ' A missing setting returns the default "ECOM" in the first test, so a first run uses
        ' "Ecom". A stored value other than the three tested leaves InterfaceType and the selected
        ' tab as they were.
        If GetSetting("CANkeyPad control", "Settings", "Interface Type", "ECOM") = "ECOM" Then
            InterfaceType = "Ecom"
            TabControlCANinterface.SelectedTab = TabPageECOMinterface
        ElseIf GetSetting("CANkeyPad control", "Settings", "Interface Type", "") = "MurphyUK" Then
            InterfaceType = "MurphyUK"
        ElseIf GetSetting("CANkeyPad control", "Settings", "Interface Type", "") = "WaveShare" Then
            InterfaceType = "WaveShare"
            TabControlCANinterface.SelectedTab = TabPageWaveShareInterface
        End If
    End Sub

    Sub CheckForAvailableCOMports()
        ' Lists every serial port except COM1 and reselects the saved one if it is still present.
        Dim ComPortCount As Integer = 0
        Dim LastComFound As Integer = 0
        ComboBoxCOMportsWaveShare.Items.Clear()
        ComboBoxCOMportsWaveShare.Text = ""
        For Each sp As String In My.Computer.Ports.SerialPortNames
            If sp <> "COM1" Then
                ComPortCount = ComPortCount + 1
                ComboBoxCOMportsWaveShare.Items.Add(sp)
                If sp = CurrentComPortWaveShare Then
                    ' LastComFound is the 1-based position among the listed ports, and 0 means the
                    ' saved port is absent. For example, ports COM1, COM3 and COM5 with COM5 saved
                    ' give COM3 a count of 1 and COM5 a count of 2, so SelectedIndex becomes 1.
                    LastComFound = ComPortCount
                End If
            End If

        Next
        If LastComFound > 0 Then
            ' Setting SelectedIndex raises SelectedIndexChanged, which writes the same port back
            ' to the text box and the settings. If the saved port is absent, nothing is selected
            ' and CurrentComPortWaveShare keeps the saved name.
            ComboBoxCOMportsWaveShare.SelectedIndex = LastComFound - 1
        End If
    End Sub

    Private Sub TimerECOMdetect_Tick(sender As Object, e As EventArgs) Handles TimerECOMdetect.Tick
        ' The first tick runs at the designer's interval, and every later tick comes 3 seconds
        ' apart.
        TimerECOMdetect.Interval = 3000
        If COMstatus = False Then
            DetectECOMdevices()
        End If
    End Sub

    ''' <summary>
    ''' Sends the messages for whichever tab of TabControl1 is showing, one call at a time through
    ''' the shared CANtx fields. Tab indexes other than 0, 1 and 2 send nothing.
    ''' </summary>
    Private Sub TimerTX_Tick(sender As Object, e As EventArgs) Handles TimerTX.Tick
        Dim TxString As String
        Dim Channel As Integer

        If COMstatus = True Then

            If TabControl1.SelectedIndex = 0 Then
                ' Every message uses priority 24 and source address 0, with a PGN from 65281 to
                ' 65285. These are set again before each message because the fields are shared.
                CANtxPriority = 24
                CANtxPGN = 65281
                CANtxSourceAddress = 0
                CANtxDataLength = 8
                ' The top colour goes in the high four bits and the bottom colour in the low four.
                ' Top Red (1) and bottom Green (3) give 3 + 1 * 16 = 19, or &H13, and codes up to
                ' 8 fit in four bits.
                CANtxData(0) = ComboBoxBackLightColorBottom.SelectedIndex + ComboBoxBackLightColorTop.SelectedIndex * 16
                CANtxData(1) = HScrollBar1.Value
                For Channel = 0 To 5
                    ' Status channels 0 to 5 go in bytes 2 to 7 of this message, and channels 6 to
                    ' 11 go in the next one. The lists take no typed text, so SelectedIndex is never
                    ' -1 here.
                    CANtxData(Channel + 2) = ComboBoxStatusLightColor(Channel).SelectedIndex
                Next
                ' The label shows, as hex text, the eight bytes just loaded, before they are sent.
                TxString = "TX data: "
                For Channel = 0 To 7
                    TxString = TxString & DecToHex2(CANtxData(Channel)) & " "
                Next
                LabelBasicTXdata1.Text = TxString
                If InterfaceType = "Ecom" Then
                    TransmitSingleCANmessageECOMextended()
                ElseIf InterfaceType = "WaveShare" Then
                    TransmitSingleCANmessageWaveShareExtended()
                End If

                ' CANtxData is reused: with a length of 6, bytes 0 to 5 are overwritten with
                ' channels 6 to 11, while bytes 6 and 7 still hold the first message's values.
                CANtxPriority = 24
                CANtxPGN = 65282
                CANtxSourceAddress = 0
                CANtxDataLength = 6
                For Channel = 0 To 5
                    CANtxData(Channel) = ComboBoxStatusLightColor(Channel + 6).SelectedIndex
                Next
                TxString = "TX data: "
                For Channel = 0 To 5
                    TxString = TxString & DecToHex2(CANtxData(Channel)) & " "
                Next
                LabelBasicTXdata2.Text = TxString
                If InterfaceType = "Ecom" Then
                    TransmitSingleCANmessageECOMextended()
                ElseIf InterfaceType = "WaveShare" Then
                    TransmitSingleCANmessageWaveShareExtended()
                End If

                ' The third and fourth messages carry the modes of channels 0 to 5 and 6 to 11, in
                ' the same layout as the colours.
                CANtxPriority = 24
                CANtxPGN = 65283
                CANtxSourceAddress = 0
                CANtxDataLength = 6
                For Channel = 0 To 5
                    CANtxData(Channel) = ComboBoxStatusLightControl(Channel).SelectedIndex
                Next
                TxString = "TX data: "
                For Channel = 0 To 5
                    TxString = TxString & DecToHex2(CANtxData(Channel)) & " "
                Next
                LabelBasicTXdata3.Text = TxString
                If InterfaceType = "Ecom" Then
                    TransmitSingleCANmessageECOMextended()
                ElseIf InterfaceType = "WaveShare" Then
                    TransmitSingleCANmessageWaveShareExtended()
                End If

                CANtxPriority = 24
                CANtxPGN = 65284
                CANtxSourceAddress = 0
                CANtxDataLength = 6
                For Channel = 0 To 5
                    CANtxData(Channel) = ComboBoxStatusLightControl(Channel + 6).SelectedIndex
                Next
                TxString = "TX data: "
                For Channel = 0 To 5
                    TxString = TxString & DecToHex2(CANtxData(Channel)) & " "
                Next
                LabelBasicTXdata4.Text = TxString
                If InterfaceType = "Ecom" Then
                    TransmitSingleCANmessageECOMextended()
                ElseIf InterfaceType = "WaveShare" Then
                    TransmitSingleCANmessageWaveShareExtended()
                End If

            ElseIf TabControl1.SelectedIndex = 1 Then
                Dim cycle As Integer
                TxString = ""

                CANtxPriority = 24
                CANtxPGN = 65285
                CANtxSourceAddress = 0
                CANtxDataLength = 8

                ' Seven messages each carry two LEDs as index, red, green and blue. Cycle 3 sends
                ' 6, R6, G6, B6, 7, R7, G7, B7, and the seven cycles cover LEDs 0 to 13.
                For cycle = 0 To 6
                    CANtxData(0) = cycle * 2

                    ' Each NumericUpDown Value is a Decimal from 0 to 255, converted on
                    ' assignment.
                    CANtxData(1) = RGB_red(cycle * 2).Value
                    CANtxData(2) = RGB_green(cycle * 2).Value
                    CANtxData(3) = RGB_blue(cycle * 2).Value

                    CANtxData(4) = cycle * 2 + 1

                    CANtxData(5) = RGB_red(cycle * 2 + 1).Value
                    CANtxData(6) = RGB_green(cycle * 2 + 1).Value
                    CANtxData(7) = RGB_blue(cycle * 2 + 1).Value
                    If InterfaceType = "Ecom" Then
                        TransmitSingleCANmessageECOMextended()
                    ElseIf InterfaceType = "WaveShare" Then
                        TransmitSingleCANmessageWaveShareExtended()
                    End If
                    ' The 10 ms pause spaces the messages out. DoEvents lets the form handle
                    ' waiting messages, timer ticks among them, while the loop runs.
                    DelayMs(10)
                    System.Windows.Forms.Application.DoEvents()
                Next

                ' With 15 LEDs, LED 14 has no partner, so the last message carries it in bytes 0
                ' to 3 and fills the second slot with 255 in every byte.
                CANtxData(0) = 14

                CANtxData(1) = RGB_red(14).Value
                CANtxData(2) = RGB_green(14).Value
                CANtxData(3) = RGB_blue(14).Value

                CANtxData(4) = 255
                CANtxData(5) = 255
                CANtxData(6) = 255
                CANtxData(7) = 255

                If InterfaceType = "Ecom" Then
                    TransmitSingleCANmessageECOMextended()
                ElseIf InterfaceType = "WaveShare" Then
                    TransmitSingleCANmessageWaveShareExtended()
                End If

            ElseIf TabControl1.SelectedIndex = 2 Then
                ' Uses the same eight-message layout as tab index 1, but takes its values from the
                ' slider-set arrays and has no 10 ms pause.
                Dim cycle As Integer
                TxString = ""

                CANtxPriority = 24
                CANtxPGN = 65285
                CANtxSourceAddress = 0
                CANtxDataLength = 8

                For cycle = 0 To 6
                    CANtxData(0) = cycle * 2

                    CANtxData(1) = LedRedValue(cycle * 2)
                    CANtxData(2) = LedGreenValue(cycle * 2)
                    CANtxData(3) = LedBlueValue(cycle * 2)

                    CANtxData(4) = cycle * 2 + 1

                    CANtxData(5) = LedRedValue(cycle * 2 + 1)
                    CANtxData(6) = LedGreenValue(cycle * 2 + 1)
                    CANtxData(7) = LedBlueValue(cycle * 2 + 1)
                    If InterfaceType = "Ecom" Then
                        TransmitSingleCANmessageECOMextended()
                    ElseIf InterfaceType = "WaveShare" Then
                        TransmitSingleCANmessageWaveShareExtended()
                    End If
                    System.Windows.Forms.Application.DoEvents()
                Next

                CANtxData(0) = 14

                CANtxData(1) = LedRedValue(14)
                CANtxData(2) = LedGreenValue(14)
                CANtxData(3) = LedBlueValue(14)

                CANtxData(4) = 255
                CANtxData(5) = 255
                CANtxData(6) = 255
                CANtxData(7) = 255

                If InterfaceType = "Ecom" Then
                    TransmitSingleCANmessageECOMextended()
                ElseIf InterfaceType = "WaveShare" Then
                    TransmitSingleCANmessageWaveShareExtended()
                End If

            End If
        End If
    End Sub

    Private Sub TimerCANrx_Tick(sender As Object, e As EventArgs) Handles TimerCANrx.Tick
        ' Reception is polled only while connected, but the progress bars below are updated on
        ' every tick.
        If COMstatus = True Then
            If InterfaceType = "Ecom" Then
                CheckECOMCANrx()
            ElseIf InterfaceType = "WaveShare" Then
                ' Mono's SerialPort never raises DataReceived, so the timer reads the port.
                SerialPort1_DataReceived(SerialPort1, Nothing)
                CheckWaveShareCANrx()
            End If
        End If
        ' The low eight bits of each count, 0 to 255, scale to 0 to 100, so the bar rises and then
        ' wraps to 0 every 256 packets. For example, a count of 300 gives 300 And &HFF = 44, and
        ' 44 / 255 * 100 ≈ 17.3, which becomes 17 on assignment.
        ProgressBarRX.Value = ((CANrxPacketCount And &HFF) / &HFF) * 100
        ProgressBarTX.Value = ((CANtxPacketCount And &HFF) / &HFF) * 100

    End Sub

    Private Sub HScrollBar1_Scroll(sender As Object, e As ScrollEventArgs) Handles HScrollBar1.Scroll
        ' Str adds a leading space, so a value of 50 shows as " 50%".
        LabelBasicBrightness.Text = Str(HScrollBar1.Value) & "%"
    End Sub

    Private Sub RGB_LED_doubleClick(Sender As Object, e As EventArgs)
        ' The handler is attached only to the RGB_LED pictures, so the sender is found in that
        ' array and its index picks the matching value boxes.
        Dim index As Integer = Array.IndexOf(RGB_LED, Sender)
        ' Cancel leaves the picture and the values unchanged. The R, G and B parts of a chosen
        ' colour run from 0 to 255, inside the boxes' range.
        If (ColorDialog1.ShowDialog() = DialogResult.OK) Then
            RGB_LED(index).BackColor = ColorDialog1.Color
            RGB_red(index).Value = ColorDialog1.Color.R
            RGB_green(index).Value = ColorDialog1.Color.G
            RGB_blue(index).Value = ColorDialog1.Color.B
        End If

    End Sub

    Private Sub TabControlCANinterface_Click(sender As Object, e As EventArgs) Handles TabControlCANinterface.Click
        ' Saves "ECOM" for tab 0 and "WaveShare" for tab 1, the exact strings SetCurrentCOMsMode
        ' tests. Clicks on any other tab save nothing.
        If TabControlCANinterface.SelectedIndex = 0 Then
            SaveSetting("CANkeyPad control", "Settings", "Interface Type", "ECOM")
        ElseIf TabControlCANinterface.SelectedIndex = 1 Then
            SaveSetting("CANkeyPad control", "Settings", "Interface Type", "WaveShare")
        End If

    End Sub

    ''' <summary>
    ''' End stops the process at once, without raising the form's closing events or running Dispose.
    ''' </summary>
    Private Sub ExitToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ExitToolStripMenuItem.Click
        End
    End Sub

    Private Sub ButtonRefreshCOMportsWaveShare_Click(sender As Object, e As EventArgs) Handles ButtonRefreshCOMportsWaveShare.Click
        Call CheckForAvailableCOMports()
    End Sub

    Private Sub ComboBoxCOMportsWaveShare_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxCOMportsWaveShare.SelectedIndexChanged
        ' Also runs when CheckForAvailableCOMports sets SelectedIndex, so the saved port is
        ' rewritten with its own value.
        TextBoxcurrentCOMportWaveShare.Text = ComboBoxCOMportsWaveShare.Text
        CurrentComPortWaveShare = ComboBoxCOMportsWaveShare.Text
        SaveSetting("CANkeyPad control", "Settings", "USB Com Port WaveShare", ComboBoxCOMportsWaveShare.Text)
    End Sub

    Private Sub SerialPort1_DataReceived(sender As Object, e As IO.Ports.SerialDataReceivedEventArgs)

        ' Any error, such as a read from a port that has closed, jumps to the end and abandons the
        ' rest of this call's loop. Unread bytes wait for the next tick.
        On Error GoTo ExitsDataReceived
        If InterfaceType = "WaveShare" Then
            Dim CheckSum As Integer
            ' Frames from the WaveShare adapter are 20 bytes long, so a frame is only read once at
            ' least 20 bytes are waiting. Bytes left over stay buffered until the next call.
            ' TimerCANrx_Tick calls this handler on the UI thread.
            Do While SerialPort1.BytesToRead > 19
                ' Bytes before a frame's &HAA header are skipped one at a time, so the frames
                ' realign after a lost byte or a port opened in the middle of a frame.
                If SerialPort1.ReadByte() <> &HAA Then Continue Do
                ' The header byte already read is put back at position 0. Because 20 bytes were
                ' waiting before it was read, 19 remain for positions 1 to 19.
                WsRXbuffer(0) = &HAA
                SerialPort1.Read(WsRXbuffer, 1, 19)
                CheckSum = 0
                For Z As Integer = 2 To 18
                    CheckSum = CheckSum + WsRXbuffer(Z)
                Next
                ' The checksum is the low 8 bits of the sum of bytes 2 to 18, compared with byte
                ' 19. For example, a sum of &H1A5 must match a byte 19 of &HA5. Frames that fail
                ' the check or lack the &H55 of the header are dropped without notice.
                If (CheckSum And &HFF) = WsRXbuffer(19) And WsRXbuffer(1) = &H55 Then
                    ' Runs before the next frame overwrites WsRXbuffer, so it sees this frame's
                    ' bytes.
                    ExtractRXcanDataWaveShare()
                End If
            Loop
        End If
ExitsDataReceived:
    End Sub

    ''' <summary>
    ''' Rewrites the labels of all 15 LEDs from the value arrays. Str adds a space, so a value of
    ''' 128 reads "Red: 128".
    ''' </summary>
    Public Sub UpdateRGBLEDvalues()
        For X As Integer = 0 To 14
            LabelRGBredValue(X).Text = "Red:" & Str(LedRedValue(X))
            LabelRGBgreenValue(X).Text = "Green:" & Str(LedGreenValue(X))
            LabelRGBblueValue(X).Text = "Blue:" & Str(LedBlueValue(X))
        Next
    End Sub

    ''' <summary>
    ''' The slider value goes to every LED whose box is checked, and unchecked LEDs keep their
    ''' values, so different LEDs can hold different mixes. The next tick on tab index 2 sends them.
    ''' </summary>
    Private Sub HScrollBarRed_Scroll(sender As Object, e As ScrollEventArgs) Handles HScrollBarRed.Scroll
        For X As Integer = 0 To 14
            If CheckBoxRGBLED(X).Checked = True Then
                LedRedValue(X) = HScrollBarRed.Value
            End If
        Next
        UpdateRGBLEDvalues()
    End Sub

    ''' <summary>
    ''' Sets green the same way as the red slider does, for checked LEDs only.
    ''' </summary>
    Private Sub HScrollBarGreen_Scroll(sender As Object, e As ScrollEventArgs) Handles HScrollBarGreen.Scroll
        For X As Integer = 0 To 14
            If CheckBoxRGBLED(X).Checked = True Then
                LedGreenValue(X) = HScrollBarGreen.Value
            End If
        Next
        UpdateRGBLEDvalues()
    End Sub

    ''' <summary>
    ''' Sets blue the same way as the red slider does, for checked LEDs only.
    ''' </summary>
    Private Sub HScrollBarBlue_Scroll(sender As Object, e As ScrollEventArgs) Handles HScrollBarBlue.Scroll
        For X As Integer = 0 To 14
            If CheckBoxRGBLED(X).Checked = True Then
                LedBlueValue(X) = HScrollBarBlue.Value
            End If
        Next
        UpdateRGBLEDvalues()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The component list is disposed only on an explicit dispose, and the base form is
        ' disposed in Finally even if that step throws.
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
