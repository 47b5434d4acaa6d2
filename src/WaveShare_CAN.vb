''' <summary>
''' Drives a serial-attached CAN adapter by exchanging fixed 20-byte frames over
''' FormMain.SerialPort1. OpenCANcomsWaveShare opens the port, sends two setup frames and records a
''' start time, and TransmitSingleCANmessageWaveShareExtended turns the CANtx globals into a frame.
''' On receive, ExtractRXcanDataWaveShare decodes a filled WsRXbuffer into the private rx fields,
''' and CanRXfifoPushWaveShare copies them into a ring of parallel arrays. CheckWaveShareCANrx
''' drains the ring through CanRXfifoPullWaveShare into the CANrx globals and processes each
''' message, while FifoWriteInProgress stops a pull from reading a half-written slot.
''' </summary>
Module WaveShare_CAN
    ''' <summary>
    ''' The upper bound of 20 gives 21 bytes; each frame uses bytes 0 to 19, and byte 19 holds the
    ''' checksum.
    ''' </summary>
    Private WaveShareTXdata(20) As Byte
    Private RXdata(8) As Byte       'max of 8 bytes of data
    ''' <summary>
    ''' Milliseconds since midnight at the moment the port was opened; receive timestamps are
    ''' measured from this value.
    ''' </summary>
    Private RxTimeOffsetMs As Long
    Private CANbaudRate As String
    '---------------------------------------------------------------
    ' WaveShare rx message buffers
    '---------------------------------------------------------------
    Public WsRXbuffer(100) As Byte
    '---------------------------------------------------------------
    ' Global ARB ID & PGN definitions
    '---------------------------------------------------------------
    Private RXarbID As Long
    Private rxPGN As Long
    Private rxPriority As Byte               'priority of message
    Private rxSourceAddress As Byte               'source address of message
    Private rxPacketType As String              'standard or extended packet 
    Private rxDataLength As Byte               'number of data bytes in PGN definition
    Private rxErrors As Byte
    Private txErrors As Byte
    Private rxStatus As Byte
    Private rxTimeStamp As Long
    Public PushCount As Long = 0
    Public PullCount As Long = 0
    '---------------------------------------------------------------
    ' CAN Rx FIFO buffers
    '---------------------------------------------------------------
    Public Const CANRXFIFOSIZE As Integer = 1000                'number of CAN messages stored in receive FIFO
    ''' <summary>
    ''' Equal In and Out pointers mean the FIFO is empty. Both run from 0 to CANRXFIFOSIZE, which
    ''' gives CANRXFIFOSIZE + 1 slots because the arrays are declared with that upper bound.
    ''' </summary>
    Public FIFOCANrxInPointer As Integer
    Public FIFOCANrxOutPointer As Integer
    Public FIFOCANrxARBID(CANRXFIFOSIZE) As Long        'CAN bus message arbitration ID
    Public FIFOCANrxPGN(CANRXFIFOSIZE) As Long
    Public FIFOCANrxPriority(CANRXFIFOSIZE) As Byte
    Public FIFOCANrxSourceAddress(CANRXFIFOSIZE) As Byte
    Public FIFOCANrxDataLength(CANRXFIFOSIZE) As Byte
    Public FIFOCANrxData(CANRXFIFOSIZE, 8) As Byte      'max of 8 bytes of data
    Public FIFOCANrxPacketType(CANRXFIFOSIZE) As String
    Public FIFOCANrxStatus(CANRXFIFOSIZE) As Byte
    ''' <summary>
    ''' Push sets this while it writes a slot, and pull does nothing while it is set.
    ''' </summary>
    Public FifoWriteInProgress As Boolean = False   'use to mutex fifo reads & writes
    Public FIFOlevel As Integer                     'current number of unread messsages
    Public CANrxFIFOstatus As Byte     'variable to track buffer fullness
    Public FIFOCANrxTimeStamp(CANRXFIFOSIZE) As Long
    Public Sub OpenCANcomsWaveShare()
        ' Any error jumps to the label at the end and returns without setting COMstatus.
        On Error GoTo OpenWaveShareComFailed
        With FormMain.SerialPort1
            If Not (.IsOpen) Then
                ' The port name comes from saved application settings, with COM1 as the fallback.
                .PortName = GetSetting("CANkeyPad control", "Settings", "USB Com Port WaveShare", "COM1")
                .BaudRate = 2000000
                .Parity = System.IO.Ports.Parity.None
                .StopBits = System.IO.Ports.StopBits.One
                .DataBits = 8
                .Handshake = System.IO.Ports.Handshake.None
                .RtsEnable = False
                .DtrEnable = False
                .Encoding = System.Text.Encoding.GetEncoding(28591)      'use this to support 8-bit ascii data
                .Open()
            End If
        End With

        '-----------------------------------------------------------------------------------
        ' Init wave share CAN interface
        '-----------------------------------------------------------------------------------
        WaveShareTXdata(0) = &HAA
        WaveShareTXdata(1) = &H55
        WaveShareTXdata(2) = &H2
        CANbaudRate = GetSetting("CANkeyPad control", "Settings", "CAN Baud Rate", "250K")
        ' Byte 3 depends on the saved CAN rate: 125K gives 7, 250K gives 5, 500K gives 3 and 1Mb
        ' gives 1. Any other stored text ends the application.
        Select Case CANbaudRate

            Case "125K"
                WaveShareTXdata(3) = &H7
            Case "250K"
                WaveShareTXdata(3) = &H5
            Case "500K"
                WaveShareTXdata(3) = &H3
            Case "1Mb"
                WaveShareTXdata(3) = &H1
            Case Else
                End
        End Select
        WaveShareTXdata(4) = &H2
        WaveShareTXdata(5) = &H0
        WaveShareTXdata(6) = &H0
        WaveShareTXdata(7) = &H0
        WaveShareTXdata(8) = &H0
        WaveShareTXdata(9) = &H0
        WaveShareTXdata(10) = &H0
        WaveShareTXdata(11) = &H0
        WaveShareTXdata(12) = &H0
        WaveShareTXdata(13) = &H0
        WaveShareTXdata(14) = &H0
        WaveShareTXdata(15) = &H0
        WaveShareTXdata(16) = &H0
        WaveShareTXdata(17) = &H0
        WaveShareTXdata(18) = &H0
        Call WaveShareTXmessage()
        '-----------------------------------------------------------------------------------
        '  Enable CAN data receive mode
        '-----------------------------------------------------------------------------------
        WaveShareTXdata(0) = &HAA
        WaveShareTXdata(1) = &H55
        WaveShareTXdata(2) = &H2
        WaveShareTXdata(3) = &H5
        WaveShareTXdata(4) = &H1
        WaveShareTXdata(5) = &H0
        WaveShareTXdata(6) = &H0
        WaveShareTXdata(7) = &H0
        WaveShareTXdata(8) = &H0
        WaveShareTXdata(9) = &H0
        WaveShareTXdata(10) = &H0
        WaveShareTXdata(11) = &H0
        WaveShareTXdata(12) = &H0
        WaveShareTXdata(13) = &H0
        WaveShareTXdata(14) = &H0
        WaveShareTXdata(15) = &H0
        WaveShareTXdata(16) = &H0
        WaveShareTXdata(17) = &H0
        WaveShareTXdata(18) = &H0
        Call WaveShareTXmessage()
        Call DelayMs(100)

        '-----------------------------------------------------------------------------------
        '  get start time stamp in msec
        '-----------------------------------------------------------------------------------
        RxTimeOffsetMs = System.DateTime.Now.Hour * 3600000
        RxTimeOffsetMs = RxTimeOffsetMs + (System.DateTime.Now.Minute * 60000)
        RxTimeOffsetMs = RxTimeOffsetMs + (System.DateTime.Now.Second * 1000)
        RxTimeOffsetMs = RxTimeOffsetMs + System.DateTime.Now.Millisecond
        COMstatus = True
        Exit Sub
OpenWaveShareComFailed:
    End Sub

    ''' <summary>
    ''' The checksum is the low byte of the sum of bytes 2 to 18, so the header is left out; the
    ''' 250K setup frame sums to 2 + 5 + 2 = 9. The frame is written only when the port is open, and
    ''' 5000 DoEvents passes follow as a pause.
    ''' </summary>
    Private Sub WaveShareTXmessage()
        Dim checksum As Integer
        Dim Index As Integer

        checksum = 0
        For Index = 2 To 18
            checksum = checksum + WaveShareTXdata(Index)

        Next Index
        WaveShareTXdata(19) = checksum And &HFF

        With FormMain.SerialPort1
            If (.IsOpen) Then
                .Write(WaveShareTXdata, 0, 20)
            End If
        End With
        For Index = 1 To 5000
            System.Windows.Forms.Application.DoEvents()
        Next Index
    End Sub

    Public Sub CloseCANcomsWaveShare()
        With FormMain.SerialPort1
            '-----------------------------------------------------------------------------------
            '  Close com port for CAN interface
            '-----------------------------------------------------------------------------------
            If (.IsOpen) Then
                .Close()
            End If
        End With
        Call DelayMs(100)
        COMstatus = False
    End Sub

    ''' <summary>
    ''' Callers set the CANtx globals first. The identifier is sent least significant byte first:
    ''' source address, PGN low byte, PGN middle byte, then priority, so PGN &amp;HFEF1 gives bytes
    ''' &amp;HF1 and &amp;HFE. All eight data bytes are sent, whatever CANtxDataLength says.
    ''' </summary>
    Public Sub TransmitSingleCANmessageWaveShareExtended()
        WaveShareTXdata(0) = &HAA
        WaveShareTXdata(1) = &H55
        WaveShareTXdata(2) = &H1
        WaveShareTXdata(3) = &H2
        WaveShareTXdata(4) = &H1
        WaveShareTXdata(5) = CANtxSourceAddress
        WaveShareTXdata(6) = CANtxPGN And &HFF
        ' Masking clears the low byte first, so dividing by 256 is exact.
        WaveShareTXdata(7) = (CANtxPGN And &HFF00) / 256
        WaveShareTXdata(8) = CANtxPriority
        WaveShareTXdata(9) = CANtxDataLength
        WaveShareTXdata(10) = CANtxData(0)
        WaveShareTXdata(11) = CANtxData(1)
        WaveShareTXdata(12) = CANtxData(2)
        WaveShareTXdata(13) = CANtxData(3)
        WaveShareTXdata(14) = CANtxData(4)
        WaveShareTXdata(15) = CANtxData(5)
        WaveShareTXdata(16) = CANtxData(6)
        WaveShareTXdata(17) = CANtxData(7)
        WaveShareTXdata(18) = &H0
        Call WaveShareTXmessage()
        CANtxPacketCount = CANtxPacketCount + 1
    End Sub

    ''' <summary>
    ''' Bytes 5 to 8 of WsRXbuffer form the identifier, least significant first. Bytes 12 F1 FE 18
    ''' give &amp;H18FEF112; masking with &amp;H1FFFF00 and dividing by 256 gives PGN &amp;HFEF1,
    ''' and the source address is &amp;H12. rxPriority keeps the whole top byte, &amp;H18,
    ''' unshifted.
    ''' </summary>
    Public Sub ExtractRXcanDataWaveShare()
        Dim Index As Integer

        RXarbID = WsRXbuffer(8)
        RXarbID = RXarbID * 256
        RXarbID = RXarbID + WsRXbuffer(7)
        RXarbID = RXarbID * 256
        RXarbID = RXarbID + WsRXbuffer(6)
        RXarbID = RXarbID * 256
        RXarbID = RXarbID + WsRXbuffer(5)
        rxPGN = (RXarbID And &H1FFFF00) / 256
        rxPriority = WsRXbuffer(8)
        rxSourceAddress = WsRXbuffer(5)
        ' Byte 3 gives the frame type; any value other than 1 or 2 leaves rxPacketType as it was
        ' for the previous message.
        If (WsRXbuffer(3) = 2) Then
            rxPacketType = "EXTENDED"
        ElseIf (WsRXbuffer(3) = 1) Then
            rxPacketType = "STANDARD"
        End If
        rxDataLength = WsRXbuffer(9)
        ' Data comes from byte 10 onward. Positions past the received length are filled with &HFF,
        ' so a length of 3 leaves RXdata(3) to RXdata(7) at &HFF.
        For Index = 1 To 8
            If (Index > rxDataLength) Then
                RXdata(Index - 1) = &HFF
            Else
                RXdata(Index - 1) = WsRXbuffer(Index + 9)
            End If
        Next Index
        ' The timestamp is the current milliseconds since midnight minus the offset taken when the
        ' port was opened.
        rxTimeStamp = System.DateTime.Now.Hour * 3600000 + System.DateTime.Now.Minute * 60000 + (System.DateTime.Now.Second * 1000) + System.DateTime.Now.Millisecond - RxTimeOffsetMs

        Call CanRXfifoPushWaveShare()
        PushCount = PushCount + 1

    End Sub
    ''' <summary>
    ''' Loops until the pointers meet. DoEvents on each pass lets incoming data be handled and
    ''' pushed while the drain is still running.
    ''' </summary>
    Public Sub CheckWaveShareCANrx()
        '--------------------------------------------------------------------------------------
        '  Pull received messages from FIFO & process them
        '--------------------------------------------------------------------------------------
        While FIFOCANrxInPointer <> FIFOCANrxOutPointer
            System.Windows.Forms.Application.DoEvents()
            Call CanRXfifoPullWaveShare()
            PullCount = PullCount + 1
            CANrxPacketCount = CANrxPacketCount + 1
            Call ProcessReceivedCANmessage()
        End While
    End Sub

    Public Sub CanRXfifoPushWaveShare()
        Dim Index As Integer

        ' If a write is already flagged, this message is not stored.
        If (FifoWriteInProgress = False) Then
            FifoWriteInProgress = True
            FIFOCANrxARBID(FIFOCANrxInPointer) = RXarbID
            FIFOCANrxPGN(FIFOCANrxInPointer) = rxPGN
            FIFOCANrxPriority(FIFOCANrxInPointer) = rxPriority
            FIFOCANrxSourceAddress(FIFOCANrxInPointer) = rxSourceAddress
            FIFOCANrxPacketType(FIFOCANrxInPointer) = rxPacketType
            FIFOCANrxDataLength(FIFOCANrxInPointer) = rxDataLength
            For Index = 0 To 7
                FIFOCANrxData(FIFOCANrxInPointer, Index) = RXdata(Index)
            Next Index
            FIFOCANrxStatus(FIFOCANrxInPointer) = rxStatus
            FIFOCANrxTimeStamp(FIFOCANrxInPointer) = rxTimeStamp
            FIFOCANrxInPointer = FIFOCANrxInPointer + 1
            ' The pointer wraps after index CANRXFIFOSIZE, so slot 1000 is followed by slot 0.
            If (FIFOCANrxInPointer > CANRXFIFOSIZE) Then FIFOCANrxInPointer = 0
            '-----------------------------------------------------------------------
            ' Calculate buffer fullness
            '-----------------------------------------------------------------------
            If (FIFOCANrxInPointer > FIFOCANrxOutPointer) Then
                FIFOlevel = FIFOCANrxInPointer - FIFOCANrxOutPointer
            ElseIf (FIFOCANrxInPointer < FIFOCANrxOutPointer) Then
                FIFOlevel = CANRXFIFOSIZE + 1 - FIFOCANrxOutPointer + FIFOCANrxInPointer
            Else
                FIFOlevel = 0
            End If

            ' If the pointers meet right after a write, the ring is full but would read as empty,
            ' so the program reports an overrun and ends.
            If FIFOCANrxInPointer = FIFOCANrxOutPointer Then
                CANrxFIFOstatus = 0
                MsgBox("CAN rx FIFO overrun", MsgBoxStyle.Critical)
                End
            End If
            FifoWriteInProgress = False
        End If
    End Sub

    ''' <summary>
    ''' Copies the oldest slot into the CANrx globals and advances Out. CANrxValid becomes &amp;HFF
    ''' on success, and &amp;H0 when the FIFO is empty or a push is in progress.
    ''' </summary>
    Public Sub CanRXfifoPullWaveShare()
        Dim Index As Integer

        If (FIFOCANrxInPointer <> FIFOCANrxOutPointer) And (FifoWriteInProgress = False) Then
            CANrxARBID = FIFOCANrxARBID(FIFOCANrxOutPointer)
            CANrxPGN = FIFOCANrxPGN(FIFOCANrxOutPointer)
            CANrxPriority = FIFOCANrxPriority(FIFOCANrxOutPointer)
            CANrxSourceAddress = FIFOCANrxSourceAddress(FIFOCANrxOutPointer)
            CANrxPacketType = FIFOCANrxPacketType(FIFOCANrxOutPointer)
            CANrxDataLength = FIFOCANrxDataLength(FIFOCANrxOutPointer)
            ' The length is capped at 8 for callers, but all eight data bytes are copied either
            ' way.
            If CANrxDataLength > 8 Then
                CANrxDataLength = 8
            End If
            For Index = 0 To 7
                CANrxData(Index) = FIFOCANrxData(FIFOCANrxOutPointer, Index)
            Next Index
            CANrxStatus = FIFOCANrxStatus(FIFOCANrxOutPointer)
            CANrxTimeStamp = FIFOCANrxTimeStamp(FIFOCANrxOutPointer)
            FIFOCANrxOutPointer = FIFOCANrxOutPointer + 1
            If (FIFOCANrxOutPointer > CANRXFIFOSIZE) Then FIFOCANrxOutPointer = 0
            CANrxValid = &HFF

        Else
            CANrxValid = &H0
        End If
    End Sub

End Module
