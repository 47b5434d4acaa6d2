''' <summary>
''' Program-wide state shared between modules: the link-open flag, the outgoing CAN fields a caller
''' fills before transmitting, the fields of the last message pulled from the receive FIFO,
''' counters, and further TP values and flags.
''' </summary>
Module Global_variables

    '---------------------------------------------------------------
    ' Global defines & variables
    '---------------------------------------------------------------
    Public COMstatus As Boolean
    Public CANrxPacketCount As Integer
    Public CANtxPacketCount As Integer
    Public SelectedECOMserialNumber As UInt32
    Public CANtxPGN As Long
    Public CANtxPriority As Byte
    Public CANtxSourceAddress As Byte
    Public CANtxStandardID As Integer
    Public CANtxDataLength As Byte
    ''' <summary>
    ''' The upper bound of 8 gives nine elements; transmit and receive use indices 0 to 7 only.
    ''' </summary>
    Public CANtxData(8) As Byte
    Public CANrxARBID As Long
    Public CANrxPGN As Long
    Public CANrxSourceAddress As Byte
    Public CANrxPriority As Byte
    Public CANrxDataLength As Byte
    Public CANrxData(8) As Byte
    Public CANrxTimeStamp As Long
    Public CANrxPacketType As String
    Public CANrxStatus As Byte
    ''' <summary>
    ''' Set to &amp;HFF by a successful FIFO pull and to &amp;H0 when nothing could be read.
    ''' </summary>
    Public CANrxValid As Byte
    Public pgnFFFErxCount As Long
    Public TestString(10) As String
    Public RXlevel As Long
    Public COMtimeout As Boolean
    Public ReturnedErrorStatus As Byte
    Public TPtotalBytes As Integer
    Public TPtotalPackets As Integer
    Public TPpgn As Long
    Public TPcTSvalid As Boolean
    Public TPtXcount As Integer
    Public TPtXbyteCount As Integer
    Public TPaCKvalid As Boolean
    Public TPnACKvalid As Boolean
End Module
