''' <summary>
''' Checks the ID 18FF0500 frames a tick sends from the RGB value and RGB control tabs: fifteen LEDs
''' of four bytes each (index, red, green, blue), packed two per frame.
''' </summary>
Public Class RgbTests

    <Fact>
    Sub ATickOnTheRgbValueTabSendsEveryLedsValues()
        OnUi(Sub()
                 OpenEcom()
                 Form.TabControl1.SelectedIndex = 1
                 For X As Integer = 0 To 14
                     Form.RGB_red(X).Value = X
                     Form.RGB_green(X).Value = X + 16
                     Form.RGB_blue(X).Value = 255 - X
                 Next
                 ' For LED 3, the expected bytes are 03 03 13 FC: the index, red 3, green 3 + 16,
                 ' blue 255 - 3.
                 Dim Led = Function(X As Integer) String.Format("{0:X2} {0:X2} {1:X2} {2:X2}", X, X + 16, 255 - X)
                 Dim Expected As New List(Of String)
                 For Cycle As Integer = 0 To 6
                     Expected.Add("18FF0500 8 " & Led(Cycle * 2) & " " & Led(Cycle * 2 + 1))
                 Next
                 ' Fourteen LEDs fill seven frames in pairs, and LED 14 shares the eighth frame
                 ' with FF padding.
                 Expected.Add("18FF0500 8 " & Led(14) & " FF FF FF FF")
                 Assert.Equal(Expected, EcomFrames(8))
             End Sub)
    End Sub

    <Fact>
    Sub ARedScrollOnRgbControlSetsTheTickedLeds()
        OnUi(Sub()
                 OpenEcom()
                 Form.TabControl1.SelectedIndex = 2
                 Assert.Equal("RGB control", Form.TabControl1.SelectedTab.Text)
                 For X As Integer = 0 To 14
                     Form.CheckBoxRGBLED(X).Checked = (X = 3 OrElse X = 7)
                     Form.LedRedValue(X) = 5
                     Form.LedGreenValue(X) = 0
                     Form.LedBlueValue(X) = 0
                 Next
                 Form.HScrollBarRed.Value = 200
                 ' Only the ticked LEDs 3 and 7 take the scroll's 200 (C8); the others keep red 5.
                 Raise(Form.HScrollBarRed, "OnScroll", New ScrollEventArgs(ScrollEventType.ThumbPosition, 200))
                 Assert.Equal("Red: 200", Form.LabelRGBredValue(3).Text)
                 Assert.Equal("Red: 200", Form.LabelRGBredValue(7).Text)
                 Assert.Equal("Red: 5", Form.LabelRGBredValue(4).Text)
                 Dim Frames As String() = EcomFrames(8)
                 ' Frame 1 holds LEDs 2 and 3 and frame 3 holds LEDs 6 and 7, so each ticked LED
                 ' is the second of its pair.
                 Assert.Equal("18FF0500 8 02 05 00 00 03 C8 00 00", Frames(1))
                 Assert.Equal("18FF0500 8 06 05 00 00 07 C8 00 00", Frames(3))
                 Assert.Equal("18FF0500 8 0E 05 00 00 FF FF FF FF", Frames(7))
             End Sub)
    End Sub

End Class
