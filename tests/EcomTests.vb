Public Class EcomTests

    ''' <summary>
    ''' One entry per button status label; tests copy it with ToArray before changing entries, so
    ''' the shared array stays all released.
    ''' </summary>
    Private Shared ReadOnly Released As String() = Enumerable.Repeat("Released", 12).ToArray()

    <Fact>
    Sub DetectionListsTheAdapterAndSavesItsSerial()
        OnUi(Sub()
                 Assert.Equal({" 4321"}, Form.ComboBoxECOMselect.Items.Cast(Of String)())
                 Assert.Equal(" 4321", GetSetting("SenderCAN r2 ATE", "Settings", "ECOM Serial Number", ""))
             End Sub)
    End Sub

    <Fact>
    Sub OpenComsOpensTheAdapterAndATickSendsTheFirstTab()
        OnUi(Sub()
                 OpenEcom()
                 Assert.True(COMstatus)
                 Assert.False(Form.ButtonOpenCOMs.Enabled)
                 Assert.True(Form.ButtonCloseCOMs.Enabled)
                 With Form
                     .TabControl1.SelectedIndex = 0
                     .ComboBoxBackLightColorTop.SelectedIndex = 4
                     .ComboBoxBackLightColorBottom.SelectedIndex = 7
                     .HScrollBar1.Value = 80
                     .ComboBoxStatusLightColor(0).SelectedIndex = 8
                     .ComboBoxStatusLightColor(6).SelectedIndex = 5
                     .ComboBoxStatusLightControl(5).SelectedIndex = 2
                     .ComboBoxStatusLightControl(11).SelectedIndex = 3
                     ' A key typed into a colour list's text (Mono's textbox_ctrl) must leave a selection.
                     Dim Typing As TextBox = GetType(ComboBox).GetField("textbox_ctrl", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(.ComboBoxStatusLightColor(1))
                     If Typing IsNot Nothing Then Raise(Typing, "OnKeyPress", New KeyPressEventArgs("x"c))
                     ' Top colour 4 and bottom colour 7 become the nibbles of 47, and brightness
                     ' 80 becomes 50, followed by light colours 0 to 5 and then 6 to 11. Frames 3
                     ' and 4 carry controls 0 to 5 and 6 to 11, so controls 5 and 11 fall in their
                     ' last bytes.
                     Assert.Equal({"18FF0100 8 47 50 08 01 01 01 01 01", "18FF0200 6 05 01 01 01 01 01",
                                   "18FF0300 6 00 00 00 00 00 02", "18FF0400 6 00 00 00 00 00 03"}, EcomFrames(4))
                     Assert.Equal("TX data: 47 50 08 01 01 01 01 01 ", .LabelBasicTXdata1.Text)
                     Assert.Equal("TX data: 05 01 01 01 01 01 ", .LabelBasicTXdata2.Text)
                     Assert.Equal("TX data: 00 00 00 00 00 02 ", .LabelBasicTXdata3.Text)
                     Assert.Equal("TX data: 00 00 00 00 00 03 ", .LabelBasicTXdata4.Text)
                 End With
             End Sub)
    End Sub

    <Fact>
    Sub CloseComsClosesTheAdapter()
        OnUi(Sub()
                 OpenEcom()
                 ' The other interface's tab, clicked while open, takes effect at the next Open.
                 Form.TabControlCANinterface.SelectedTab = Form.TabPageWaveShareInterface
                 Raise(Form.TabControlCANinterface, "OnClick", EventArgs.Empty)
                 ' A frame still arrives after the click, so switching the interface tab leaves
                 ' the open ECOM link sending.
                 Assert.Single(EcomFrames(1))
                 Form.ButtonCloseCOMs.PerformClick()
                 Assert.False(COMstatus)
                 Assert.True(Form.ButtonOpenCOMs.Enabled)
                 ' An emptied file that stays empty for 200 ms shows that nothing is sent once
                 ' closed.
                 File.WriteAllText(TxFile, "")
                 DelayMs(200)
                 Assert.Equal("", File.ReadAllText(TxFile))
             End Sub)
    End Sub

    <Fact>
    Sub AButtonFrameSetsTheButtonStatusAndTheValue()
        OnUi(Sub()
                 OpenEcom()
                 Form.ProgressBar1.Value = 10
                 Dim Count As Long = pgnFFFErxCount
                 ' Source address &H81: above &H80, where floating division once rounded the PGN up.
                 EcomReceive("18FFFE81 2 01 08")
                 Dim Expected As String() = Released.ToArray()
                 Expected(0) = "Pressed"
                 Expected(11) = "Pressed"
                 Assert.Equal(Expected, ButtonStatus())
                 Assert.Equal("11", Form.LabelButton1value.Text)
                 Assert.Equal(Count + 1, pgnFFFErxCount)

                 ' Bit 1 of byte 0 marks label 1 alone and lowers the value back to 10, which the
                 ' progress bar follows.
                 EcomReceive("18FFFE81 2 02 00")
                 Expected = Released.ToArray()
                 Expected(1) = "Pressed"
                 Assert.Equal(Expected, ButtonStatus())
                 Assert.Equal("10", Form.LabelButton1value.Text)
                 Assert.Equal(10, Form.ProgressBar1.Value)
             End Sub)
    End Sub

    <Fact>
    Sub TheValueStopsAtZeroAndOtherPgnsAndStandardFramesChangeNothing()
        OnUi(Sub()
                 OpenEcom()
                 Form.ProgressBar1.Value = 0
                 EcomReceive("18FFFE81 2 02 00")
                 Assert.Equal("0", Form.LabelButton1value.Text)
                 Dim Status As String() = ButtonStatus()
                 Dim Count As Long = pgnFFFErxCount

                 ' EcomReceive waits for the packet count to rise, so both frames are taken, but
                 ' an 11-bit ID and PGN FFFD change neither the status, the value nor the FFFE
                 ' count.
                 EcomReceive("7E5 2 01 00")
                 EcomReceive("18FFFD81 2 01 00")
                 Assert.Equal(Status, ButtonStatus())
                 Assert.Equal("0", Form.LabelButton1value.Text)
                 Assert.Equal(Count, pgnFFFErxCount)
             End Sub)
    End Sub

End Class
