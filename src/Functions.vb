''' <summary>
''' Number-to-text helpers: hex strings padded with zeros to a minimum width, hex and binary text
''' parsed into a Long, binary text of at least eight digits, and a timed wait that keeps the window
''' message loop running.
''' </summary>
Module Functions
    ''' <summary>
    ''' Hex adds no leading zeros, so the loop adds them until there are two digits; 10 becomes
    ''' "0A". The other DecToHex functions do the same for widths 4, 5, 6 and 8, and return longer
    ''' results whole.
    ''' </summary>
    Public Function DecToHex2(ByVal DecValue As Byte) As String
        Dim HexString As String
        HexString = Hex(DecValue)
        While Len(HexString) < 2
            HexString = "0" & HexString
        End While
        Return HexString
    End Function
    Public Function DecToHex4(ByVal DecValue As Long) As String
        Dim HexString As String
        HexString = Hex(DecValue)
        While Len(HexString) < 4
            HexString = "0" & HexString
        End While
        Return HexString
    End Function
    Public Function DecToHex6(ByVal DecValue As Long) As String
        Dim HexString As String
        HexString = Hex(DecValue)
        While Len(HexString) < 6
            HexString = "0" & HexString
        End While
        Return HexString
    End Function
    Public Function DecToHex5(ByVal DecValue As Long) As String
        Dim HexString As String
        HexString = Hex(DecValue)
        While Len(HexString) < 5
            HexString = "0" & HexString
        End While
        Return HexString
    End Function
    Public Function DecToHex8(ByVal DecValue As Long) As String
        Dim HexString As String
        HexString = Hex(DecValue)
        While Len(HexString) < 8
            HexString = "0" & HexString
        End While
        Return HexString
    End Function
    Public Function HexToDecimal(ByVal HexValue As String) As Long
        Dim DecValue As Long, Index As Integer
        DecValue = 0
        For Index = 0 To Len(HexValue) - 1
            ' Reads from the rightmost character and weights each digit by 16^Index; "1A" gives
            ' 10*1 + 1*16 = 26.
            DecValue = DecValue + (16 ^ Index) *
            Val("&H" & Mid(HexValue, Len(HexValue) - Index, 1))
        Next
        Return DecValue
    End Function
    Public Function BinaryToDecimal(ByVal BinaryValue As String) As Long
        Dim DecValue As Long, Index As Integer
        DecValue = 0
        For Index = 0 To Len(BinaryValue) - 1
            ' The leftmost character gets the largest weight, 2^(length-1); "101" gives 4 + 0 + 1
            ' = 5.
            DecValue = DecValue + Val(Mid(BinaryValue, Index + 1, 1)) *
            (2 ^ (Len(BinaryValue) - Index - 1))
        Next
        Return DecValue
    End Function
    Public Function DecToBinary(ByVal DecValue As Long) As String

        Dim BinaryValue As String
        BinaryValue = ""
        While (DecValue > 0)
            If (DecValue And 1) = 1 Then
                BinaryValue = "1" & BinaryValue
                ' Clearing the low bit first makes the halving below exact; / returns a Double,
                ' which would otherwise be rounded when stored back into the Long.
                DecValue = DecValue - 1
            Else
                BinaryValue = "0" & BinaryValue
            End If
            DecValue = DecValue / 2
        End While

        ' Pads the result to at least eight digits; 5 returns "00000101". Zero or negative input
        ' returns "00000000" because the loop never runs.
        If Len(BinaryValue) < 8 Then
            While Len(BinaryValue) < 8
                BinaryValue = "0" & BinaryValue
            End While
        End If
        Return BinaryValue

    End Function
    Public Function DelayMs(ByVal Delay As Integer) As String
        Dim TimeLimit As Stopwatch
        TimeLimit = New Stopwatch
        TimeLimit.Start()
        ' Busy-waits on a Stopwatch while DoEvents keeps handling window messages, so event
        ' handlers can run during the wait. A Delay of zero or less still makes one pass.
        Do
            System.Windows.Forms.Application.DoEvents()
        Loop Until TimeLimit.ElapsedMilliseconds >= Delay
        Return "done"
    End Function

End Module
