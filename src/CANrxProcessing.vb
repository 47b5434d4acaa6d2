Module CANrxProcessing

    ''' <summary>
    ''' Shows the keypad's button status (PGN &amp;HFFFE) from the frame in the shared CANrx fields.
    ''' Button#1 increments and Button#2 decrements the value shown beside ProgressBar1.
    ''' </summary>
    Public Sub ProcessReceivedCANmessage()
        Dim ButtonBits As Long
        Dim ButtonValue As Integer

        If CANrxPGN = &HFFFE Then
            pgnFFFErxCount += 1
            ' Byte 0 bits 0 to 7 are buttons 1 to 8, byte 1 bits 0 to 3 are buttons 9 to 12.
            ButtonBits = CANrxData(0) + 256 * CANrxData(1)
            With FormMain
                For Button As Integer = 0 To 11
                    If (ButtonBits >> Button) And 1 Then
                        .LabelButtonStatus(Button).Text = "Pressed"
                    Else
                        .LabelButtonStatus(Button).Text = "Released"
                    End If
                Next
                ButtonValue = .ProgressBar1.Value
                If ButtonBits And 1 Then ButtonValue += 1
                If ButtonBits And 2 Then ButtonValue -= 1
                ButtonValue = Math.Min(Math.Max(ButtonValue, 0), .ProgressBar1.Maximum)
                .ProgressBar1.Value = ButtonValue
                .LabelButton1value.Text = CStr(ButtonValue)
            End With
        End If
    End Sub

End Module
