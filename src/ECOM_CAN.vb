Option Strict Off
Option Explicit On

''' <summary>
''' One module-level handle, so only one adapter is open at a time.
''' </summary>
Module ECOM_CAN

	'*********************************************
	'* Interface Module for ECOM
	'********************************************

#Region "ECOM declarations"
	'ECOM constants
	Const CAN_BAUD_250K As Integer = &H0
	Const CAN_BAUD_500K As Integer = &H1
	Const CAN_BAUD_1MB As Integer = &H2
	Const CAN_BAUD_125K As Integer = &H3
	Const CAN_PROPERTY_ASYNC As Integer = 0 'ECOM windows transmit asynchronously to CAN connection
	Const CAN_PROPERTY_SYNC As Integer = 1  'ECOM windows transmit synchronously to CAN connection
	Const FIND_OPEN As Integer = &H82
	Const FIND_UNOPEN As Integer = &H83
	Const FIND_ALL As Integer = &H87
	Const ECI_NO_ERROR As Integer = 0
    Public Const CAN_GET_EFF_SIZE = 0
	Public Const CAN_GET_SFF_SIZE = 2

	''' <summary>
	''' OpenCANcomsECOM reads the serial number from the registry, not from this field.
	''' </summary>
	Public SelectedECOMserialNumber As UInteger
	Public CANerrorCode As Byte
	Public ECOMhandle As IntPtr

    Public CANlogEnable As Boolean
    Public TXlogCount As Long
    Public RXlogCount As Long

	'''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
	'CAN data structures
	'CAN data structure for Extended frames
	Public Structure CANTXframeExtended
		''' <summary>
		''' VB structures are laid out sequentially and passed ByRef to ecommlib.dll, so field order
		''' and types here must match what the DLL expects.
		''' </summary>
		Public CANtxARBid As UInt32
		Public CANtxData1 As Byte
		Public CANtxData2 As Byte
		Public CANtxData3 As Byte
		Public CANtxData4 As Byte
		Public CANtxData5 As Byte
		Public CANtxData6 As Byte
		Public CANtxData7 As Byte
		Public CANtxData8 As Byte
		Public CANtxOptions As Byte
		Public CANtxDatalength As Byte
		Public CANtxTimeStamp As Integer
	End Structure

	'CAN data structure for Standard frames
	Public Structure CANTXframeStandard
		Public CANtxIDH As Byte
		Public CANtxIDL As Byte
		Public CANtxData1 As Byte
		Public CANtxData2 As Byte
		Public CANtxData3 As Byte
		Public CANtxData4 As Byte
		Public CANtxData5 As Byte
		Public CANtxData6 As Byte
		Public CANtxData7 As Byte
		Public CANtxData8 As Byte
		Public CANtxOptions As Byte
		Public CANtxDatalength As Byte
		Public CANtxTimeStamp As Integer
	End Structure

	'RX CAN data structure for Extended frames
	Public Structure CANRXframeExtended
		Public CANrxARBid As UInt32
		Public CANrxData1 As Byte
		Public CANrxData2 As Byte
		Public CANrxData3 As Byte
		Public CANrxData4 As Byte
		Public CANrxData5 As Byte
		Public CANrxData6 As Byte
		Public CANrxData7 As Byte
		Public CANrxData8 As Byte
		Public CANrxOptions As Byte
		Public CANrxDatalength As Byte
		Public CANrxTimeStamp As Integer
	End Structure

	'RX CAN data structure for Standard frames
	Public Structure CANRXframeStandard
		Public CANrxIDH As Byte
		Public CANrxIDL As Byte
		Public CANrxData1 As Byte
		Public CANrxData2 As Byte
		Public CANrxData3 As Byte
		Public CANrxData4 As Byte
		Public CANrxData5 As Byte
		Public CANrxData6 As Byte
		Public CANrxData7 As Byte
		Public CANrxData8 As Byte
		Public CANrxOptions As Byte
		Public CANrxDatalength As Byte
		Public CANrxTimeStamp As Integer
	End Structure

	''' <summary>
	''' Filled by FindNextDevice; same layout rule as the frame structures.
	''' </summary>
	Public Structure DeviceInfoStruct
		Public SerialNumber As UInt32
		Public CANopen As Byte
		Public SERopen As Byte
		Public reserved As Byte
		Public SyncCANTx As Byte
        Public HANDLE As IntPtr     'LINHANDLE HANDLE;
  		Public reserved1 As Byte
		Public reserved2 As Byte
		Public reserved3 As Byte
		Public reserved4 As Byte
		Public reserved5 As Byte
	End Structure

   
#End Region

#Region "ECOM declarations"
	Private Declare Function CANOpen Lib "ecommlib.dll"  _
		(ByVal SerialNumber As Integer, _
		ByVal BaudRate As Byte, _
		ByRef ErrorReturnCode As Byte) _
	As IntPtr

	Private Declare Function CANSetupDevice Lib "ecommlib.dll" _
	 (ByVal Handle As IntPtr, _
	  ByVal SetupCommand As Byte, _
	  ByVal SetupProprty As Byte) _
	 As IntPtr

	Private Declare Function CloseDevice Lib "ecommlib.dll" _
	 (ByVal Handle As IntPtr) _
	 As Byte

	Private Declare Function GetQueueSize Lib "ecommlib.dll" _
	 (ByVal Handle As IntPtr, _
	  ByVal Flag As Byte) _
	 As IntPtr

    '###############  EXTENDED FRAME TRANSMIT #################
    Private Declare Function CANTransmitMessageEx Lib "ecommlib.dll" _
     (ByVal Handle As IntPtr, _
      ByRef EFFmessage As CANTXframeExtended) _
     As Byte

    '#################  EXTENDED FRAME RECEIVE ###############
    Private Declare Function CANReceiveMessageEx Lib "ecommlib.dll" _
	 (ByVal Handle As IntPtr, _
	  ByRef EFFMessage As CANRXframeExtended) _
	 As Byte

 
    '###############  STANDARD FRAME TRANSMIT #################
	Private Declare Function CANTransmitMessage Lib "ecommlib.dll" _
	 (ByVal Handle As IntPtr, _
	  ByRef SFFmessage As CANTXframeStandard) _
	 As Byte

 
    '#################  STANDARD FRAME RECEIVE ###############
	Private Declare Function CANReceiveMessage Lib "ecommlib.dll" _
	 (ByVal Handle As IntPtr, _
	  ByRef SFFMessage As CANRXframeStandard) _
	 As Byte

	Private Declare Function StartDeviceSearch Lib "ecommlib.dll" _
	 (ByVal Flag As Integer) _
	 As IntPtr

	Private Declare Function CloseDeviceSearch Lib "ecommlib.dll" _
	 (ByVal Handle As IntPtr) _
	 As Byte

	Private Declare Function FindNextDevice Lib "ecommlib.dll" _
	 (ByVal Handle As IntPtr, _
	  ByRef DeviceInformation As DeviceInfoStruct) _
	 As Byte

#End Region

	Public Sub OpenCANcomsECOM()
		Dim inputSerialNumber As UInteger

		' Reads the same registry key that DetectECOMdevices writes. A missing or non-numeric
		' setting gives 0, which skips opening.
		inputSerialNumber = Val(GetSetting("SenderCAN r2 ATE", "Settings", "ECOM Serial Number", ""))
        If inputSerialNumber > 0 Then
            'open CAN channel 
            ECOMhandle = CANOpen(inputSerialNumber, CAN_BAUD_250K, CANerrorCode)
            ' A zero handle leaves COMstatus as it was.
            If (ECOMhandle <> 0) Then 'Hey, it opened
                COMstatus = True

                'Set ECOM run or Configure mode
                CANerrorCode = CANSetupDevice(ECOMhandle, 0, CAN_PROPERTY_ASYNC)

                'Reset communications counters
                CANtxPacketCount = 0
                CANrxPacketCount = 0
            Else
                MsgBox("Error opening ECOM device")
            End If
        Else
            MsgBox("Error opening ECOM device")
        End If
    End Sub

    Public Sub CloseCANcomsECOM()
        If COMstatus Then
            'Close the ECOM channel
            COMstatus = False
            CANerrorCode = CloseDevice(ECOMhandle)
        End If
    End Sub

    Public Sub CheckECOMCANrx()
		Dim rxQueueSize As Integer

		rxQueueSize = GetQueueSize(ECOMhandle, CAN_GET_EFF_SIZE)
		'Reads the number of Extended packets waiting in the receive queue
		Do While rxQueueSize > 0 And COMstatus
			CANpacketReceivedEcom("EXTENDED")
			' DoEvents lets other handlers, including close, run in the middle of draining, so the
			' queue is asked only while the adapter is still open.
			System.Windows.Forms.Application.DoEvents()
			If COMstatus Then rxQueueSize = GetQueueSize(ECOMhandle, CAN_GET_EFF_SIZE)

			' Must follow CANpacketReceivedEcom, which fills the shared CANrx fields this call
			' reads.
			ProcessReceivedCANmessage()
		Loop

		'Reads the number of Standard packets waiting in the receive queue
		If COMstatus Then rxQueueSize = GetQueueSize(ECOMhandle, CAN_GET_SFF_SIZE)

		' Standard frames are read only after the extended queue is empty.
		Do While rxQueueSize > 0 And COMstatus
			CANpacketReceivedEcom("STANDARD")
			System.Windows.Forms.Application.DoEvents()
			If COMstatus Then rxQueueSize = GetQueueSize(ECOMhandle, CAN_GET_SFF_SIZE)

			ProcessReceivedCANmessage()
		Loop
	End Sub

	''' <summary>
	''' Any FrameType other than "EXTENDED" reads a standard frame.
	''' </summary>
	Public Sub CANpacketReceivedEcom(ByVal FrameType As String)
		Dim RXmessageEx As CANRXframeExtended
		Dim RXmessageStd As CANRXframeStandard

		If FrameType = "EXTENDED" Then
			'Get the message from the receive buffer
			CANerrorCode = CANReceiveMessageEx(ECOMhandle, RXmessageEx)

			CANrxARBID = RXmessageEx.CANrxARBid
			' 16777216 is 2^24, so this keeps the bits above the PGN and source-address fields.
			CANrxPriority = CANrxARBID \ 16777216
			' The division binds tighter than And, so the mask keeps 16 bits of the identifier
			' shifted down by 8. For example, &H0CF00400 \ 256 gives &H0CF004, and And 65535
			' leaves a PGN of &HF004.
			CANrxPGN = CANrxARBID \ 256 And 65535

			CANrxSourceAddress = CANrxARBID And 255

			CANrxDataLength = RXmessageEx.CANrxDatalength
			CANrxData(0) = RXmessageEx.CANrxData1
			CANrxData(1) = RXmessageEx.CANrxData2
			CANrxData(2) = RXmessageEx.CANrxData3
			CANrxData(3) = RXmessageEx.CANrxData4
			CANrxData(4) = RXmessageEx.CANrxData5
			CANrxData(5) = RXmessageEx.CANrxData6
			CANrxData(6) = RXmessageEx.CANrxData7
			CANrxData(7) = RXmessageEx.CANrxData8
			CANrxTimeStamp = RXmessageEx.CANrxTimeStamp
			' Raw timer count scaled by 0.064. A raw value of 1000 gives 64.
			CANrxTimeStamp = CANrxTimeStamp * 0.064
		Else
			'Get the message from the receive buffer
			CANerrorCode = CANReceiveMessage(ECOMhandle, RXmessageStd)

			' Rebuilds the 16-bit ID from two bytes. IDH 7 and IDL &HE5 give &H7E5. The PGN is split
			' from it as on the extended path, so a standard frame never passes for the last
			' extended frame's PGN. Priority and source address are not set on this path.
			CANrxARBID = RXmessageStd.CANrxIDH  '*********** Standard ID
			CANrxARBID = CANrxARBID * 256
			CANrxARBID = CANrxARBID + RXmessageStd.CANrxIDL    '***********
			CANrxPGN = CANrxARBID \ 256 And 65535

			CANrxDataLength = RXmessageStd.CANrxDatalength
			CANrxData(0) = RXmessageStd.CANrxData1
			CANrxData(1) = RXmessageStd.CANrxData2
			CANrxData(2) = RXmessageStd.CANrxData3
			CANrxData(3) = RXmessageStd.CANrxData4
			CANrxData(4) = RXmessageStd.CANrxData5
			CANrxData(5) = RXmessageStd.CANrxData6
			CANrxData(6) = RXmessageStd.CANrxData7
			CANrxData(7) = RXmessageStd.CANrxData8
			CANrxTimeStamp = RXmessageStd.CANrxTimeStamp
			CANrxTimeStamp = CANrxTimeStamp * 0.064
		End If

        CANrxPacketCount += 1
    End Sub

    Public Sub DetectECOMdevices()
        Dim deviceInfo As DeviceInfoStruct
		Dim devicehandle As IntPtr
		Dim numberDevicesDetected As Integer
        Dim ECOMserialnumberstring As String

        ' if we find an ECOM in USB, it will appear in the Detected ECOM list box
        With FormMain
            ' Cleared first so repeated detection does not duplicate entries.
            .ComboBoxECOMselect.Items.Clear()

            numberDevicesDetected = 0

            'start a device search
            devicehandle = StartDeviceSearch(FIND_ALL)

            If devicehandle <> (-1) Then

                Do
                    'Get info for next device
                    CANerrorCode = FindNextDevice(devicehandle, deviceInfo)
                    ' Any non-zero code ends the search. Devices found before it stay listed.
                    If CANerrorCode <> ECI_NO_ERROR Then Exit Do

                    'Increment numberDevicesDetected
                    numberDevicesDetected += 1

                    ' Str puts a leading space before a non-negative number, so each list item
                    ' carries that space. Val ignores it when the item is read back.
                    .ComboBoxECOMselect.Items.Add(Str(deviceInfo.SerialNumber))
                Loop

            Else
                MsgBox("Unexpected error allocating memory for device search")
            End If

            'Close the device search
            CloseDeviceSearch(devicehandle)

            ' Nonzero counts as True. With no devices, SelectedECOMserialNumber keeps its previous
            ' value.
            If numberDevicesDetected Then ' if at least one ECOM USB device is detected:

                ECOMserialnumberstring = GetSetting("SenderCAN r2 ATE", "Settings", "ECOM Serial Number", "")

                ' This matches because the stored setting was saved from a list item and so has
                ' the same leading space. A stored value without it does not match, so the first
                ' device gets picked and its serial number overwrites the setting.
                If .ComboBoxECOMselect.Items.Contains(ECOMserialnumberstring) Then   ' is the ECOM serial number from the settings file to display it

                    .ComboBoxECOMselect.SelectedIndex = .ComboBoxECOMselect.Items.IndexOf(ECOMserialnumberstring)
                    SelectedECOMserialNumber = Val(ECOMserialnumberstring)

                Else 'pick the first detected ECOM in the list

                    .ComboBoxECOMselect.SelectedIndex = 0 'pick the first detected ECOM in the list
                    SaveSetting("SenderCAN r2 ATE", "Settings", "ECOM Serial Number", .ComboBoxECOMselect.SelectedItem)
                    SelectedECOMserialNumber = Val(.ComboBoxECOMselect.SelectedItem)

                End If

            End If

        End With
    End Sub

    Public Sub TransmitSingleCANmessageECOMextended()
		Dim SingleCANtransmitEx As CANTXframeExtended

		' Builds priority * 2^24 + PGN * 256 + source address, the inverse of the receive split.
		' Priority 3, PGN &HF004 and address 0 give &H0CF00400. The fields are added, not masked,
		' so a PGN above 16 bits or an address above 255 spills into the next field.
		SingleCANtransmitEx.CANtxARBid = CANtxPriority
		SingleCANtransmitEx.CANtxARBid = SingleCANtransmitEx.CANtxARBid * 16777216
		SingleCANtransmitEx.CANtxARBid = SingleCANtransmitEx.CANtxARBid + CANtxPGN * 256
		SingleCANtransmitEx.CANtxARBid = SingleCANtransmitEx.CANtxARBid + CANtxSourceAddress
		SingleCANtransmitEx.CANtxDatalength = CANtxDataLength
		SingleCANtransmitEx.CANtxOptions = 16
		SingleCANtransmitEx.CANtxData1 = CANtxData(0)
		SingleCANtransmitEx.CANtxData2 = CANtxData(1)
		SingleCANtransmitEx.CANtxData3 = CANtxData(2)
		SingleCANtransmitEx.CANtxData4 = CANtxData(3)
		SingleCANtransmitEx.CANtxData5 = CANtxData(4)
		SingleCANtransmitEx.CANtxData6 = CANtxData(5)
		SingleCANtransmitEx.CANtxData7 = CANtxData(6)
		SingleCANtransmitEx.CANtxData8 = CANtxData(7)

		' Close can run in TimerTX_Tick's DoEvents between frames; a closed adapter drops the frame.
		If COMstatus Then CANerrorCode = CANTransmitMessageEx(ECOMhandle, SingleCANtransmitEx)

		CANtxPacketCount += 1
	End Sub

	Public Sub TransmitSingleCANmessageECOMstandard()
		Dim SingleCANtransmitStd As CANTXframeStandard

		'Show you can also use standard frames, but addressing is limited
		SingleCANtransmitStd.CANtxIDH = (CANtxStandardID And 65280) / 256
		SingleCANtransmitStd.CANtxIDL = CANtxStandardID And 255

		SingleCANtransmitStd.CANtxDatalength = CANtxDataLength
		SingleCANtransmitStd.CANtxOptions = 16
		SingleCANtransmitStd.CANtxData1 = CANtxData(0)
		SingleCANtransmitStd.CANtxData2 = CANtxData(1)
		SingleCANtransmitStd.CANtxData3 = CANtxData(2)
		SingleCANtransmitStd.CANtxData4 = CANtxData(3)
		SingleCANtransmitStd.CANtxData5 = CANtxData(4)
		SingleCANtransmitStd.CANtxData6 = CANtxData(5)
		SingleCANtransmitStd.CANtxData7 = CANtxData(6)
		SingleCANtransmitStd.CANtxData8 = CANtxData(7)

		CANerrorCode = CANTransmitMessage(ECOMhandle, SingleCANtransmitStd)

		CANtxPacketCount += 1
	End Sub

End Module
