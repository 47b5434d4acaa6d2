''' <summary>
''' These xUnit tests run each check on the UI thread through OnUi, and most of them first open the
''' WaveShare adapter with OpenWaveShare. AdapterFrame reads back the next frame the program wrote,
''' as lowercase space-separated hex, or Nothing when none is left. AdapterSend and raw writes to
''' AdapterEnd feed bytes in the other direction. The tests cover opening and closing the port,
''' transmitted data frames, received button frames, a missing port and restoring the saved choice
''' on the next load.
''' </summary>
Public Class WaveShareTests

    <Fact>
    Sub OpenComsOpensTheChosenPortAndSendsTheSetupAndReceiveModeFrames()
        OnUi(Sub()
                 OpenWaveShare()
                 Assert.True(COMstatus)
                 Assert.True(Form.SerialPort1.IsOpen)
                 ' The last byte is the low byte of the sum of the bytes from index 2 onward:
                 ' 02+05+02=09 here and 02+05+01=08 in the next frame.
                 Assert.Equal("aa 55 02 05 02 00 00 00 00 00 00 00 00 00 00 00 00 00 00 09", AdapterFrame())
                 Assert.Equal("aa 55 02 05 01 00 00 00 00 00 00 00 00 00 00 00 00 00 00 08", AdapterFrame())
             End Sub)
    End Sub

    <Fact>
    Sub ATickOnTheFirstTabSendsFourFramesWithTheTxData()
        OnUi(Sub()
                 OpenWaveShare()
                 Form.TabControl1.SelectedIndex = 0
                 Dim Frame As String
                 ' Earlier frames are skipped until the one whose byte 6 is 01, or until no frame
                 ' is left.
                 Do
                     Frame = AdapterFrame()
                 Loop Until Frame Is Nothing OrElse Frame.StartsWith("aa 55 01 02 01 00 01 ff 18")
                 Dim Labels As Label() = {Form.LabelBasicTXdata1, Form.LabelBasicTXdata2, Form.LabelBasicTXdata3, Form.LabelBasicTXdata4}
                 For Pgn As Integer = 1 To 4
                     Dim Bytes As Byte() = Frame.Split(" "c).Select(Function(B) Convert.ToByte(B, 16)).ToArray()
                     Dim Data As String = Labels(Pgn - 1).Text.Substring("TX data: ".Length).Trim()
                     Assert.StartsWith("aa 55 01 02 01 00 0" & Pgn & " ff 18", Frame)
                     ' Byte 9 holds the number of data bytes, which must match the count of hex
                     ' pairs shown in the label.
                     Assert.Equal(Data.Split(" "c).Length, Bytes(9))
                     ' Each byte takes three characters, so offset 30 is where byte 10, the first
                     ' data byte, begins.
                     Assert.StartsWith(Data.ToLower(), Frame.Substring(30))
                     ' Byte 19 is the low byte of the sum of bytes 2 through 18.
                     Assert.Equal(Bytes.Skip(2).Take(17).Sum(Function(B) CInt(B)) And &HFF, CInt(Bytes(19)))
                     Frame = AdapterFrame()
                 Next
             End Sub)
    End Sub

    <Fact>
    Sub AButtonFrameFromTheAdapterReachesTheButtonStatusAndABadChecksumIsDropped()
        OnUi(Sub()
                 OpenWaveShare()
                 Form.ProgressBar1.Value = 0
                 Dim Count As Long = pgnFFFErxCount
                 ' A stray byte ahead of the frames, as from a port opened in the middle of a frame.
                 Using Adapter As New FileStream(AdapterEnd, FileMode.Open, FileAccess.Write)
                     Adapter.WriteByte(0)
                 End Using
                 AdapterSend(&H18FFFE81UI, {2, 0}, Skew:=1)
                 AdapterSend(&H18FFFE81UI, {5, 1})
                 PumpUntil(Function() pgnFFFErxCount > Count)
                 ' The extra wait gives a second frame time to be counted, so the exact count
                 ' check below would catch it.
                 DelayMs(100)
                 ' Twelve statuses are expected, and only indexes 0, 2 and 8 read Pressed.
                 Dim Expected As String() = Enumerable.Repeat("Released", 12).ToArray()
                 Expected(0) = "Pressed"
                 Expected(2) = "Pressed"
                 Expected(8) = "Pressed"
                 Assert.Equal(Expected, ButtonStatus())
                 Assert.Equal("1", Form.LabelButton1value.Text)
                 ' The count rises by exactly one, so only one of the two sent frames was
                 ' accepted.
                 Assert.Equal(Count + 1, pgnFFFErxCount)
             End Sub)
    End Sub

    <Fact>
    Sub OpenWithAMissingPortLeavesTheComsClosed()
        OnUi(Sub()
                 Choose(Form.TabPageWaveShareInterface)
                 ' The saved port names a device that does not exist, so the open attempt fails.
                 SaveSetting("CANkeyPad control", "Settings", "USB Com Port WaveShare", "/dev/ttyUSB77")
                 Form.ButtonOpenCOMs.PerformClick()
                 Assert.False(COMstatus)
                 Assert.True(Form.ButtonOpenCOMs.Enabled)
                 Assert.False(Form.ButtonCloseCOMs.Enabled)
             End Sub)
    End Sub

    <Fact>
    Sub CloseComsClosesThePort()
        OnUi(Sub()
                 OpenWaveShare()
                 Form.ButtonCloseCOMs.PerformClick()
                 Assert.False(COMstatus)
                 Assert.False(Form.SerialPort1.IsOpen)
                 Assert.True(Form.ButtonOpenCOMs.Enabled)
             End Sub)
    End Sub

    <Fact>
    Sub TheNextLoadRestoresTheChosenInterfaceAndPort()
        OnUi(Sub()
                 OpenWaveShare()
                 Choose(Form.TabPageWaveShareInterface)
                 ' Setting the My.Forms default instance to Nothing disposes that form, so the
                 ' checks below see a freshly loaded one.
                 CANkeyPad_demo.My.MyProject.Forms.FormMain = Nothing
                 Assert.Equal("WaveShare", Form.InterfaceType)
                 Assert.Same(Form.TabPageWaveShareInterface, Form.TabControlCANinterface.SelectedTab)
                 Assert.Equal(Port, Form.ComboBoxCOMportsWaveShare.Text)
             End Sub)
    End Sub

End Class
