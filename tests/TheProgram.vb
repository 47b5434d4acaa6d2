Imports System.Collections.Concurrent
Imports System.Reflection
Imports System.Runtime.ExceptionServices
Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' The program as it runs: its default FormMain, shown on one thread of its own where the modules
''' find it, with the ECOM stand-in behind ECOM_CAN and the WaveShare stand-in's port pair set up.
''' </summary>
Module TheProgram
    Public ReadOnly Folder As String = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), "CANkeyPadDemoTests")).FullName
    Public ReadOnly TxFile As String = Path.Combine(Folder, "ecom-tx.txt")
    Public ReadOnly RxFile As String = Path.Combine(Folder, "ecom-rx.txt")
    Public ReadOnly AdapterEnd As String = Path.Combine(Folder, "waveshare")
    Public Const Port As String = "/dev/ttyUSB9"
    Private ReadOnly Waveshare As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "../../../../stubs/waveshare")
    Private ReadOnly AdapterFrames As New BlockingCollection(Of String)
    Private ReadOnly Jobs As New BlockingCollection(Of Action)

    Sub New()
        Environment.SetEnvironmentVariable("ECOM_SERIAL", "4321")
        Environment.SetEnvironmentVariable("ECOM_TX_FILE", TxFile)
        Environment.SetEnvironmentVariable("ECOM_RX_FILE", RxFile)
        Environment.SetEnvironmentVariable("WAVESHARE_PORT", Port)
        Environment.SetEnvironmentVariable("WAVESHARE_END", AdapterEnd)
        File.WriteAllText(TxFile, "")
        File.WriteAllText(RxFile, "")
        SaveSetting("SenderCAN r2 ATE", "Settings", "ECOM Serial Number", "")
        SaveSetting("CANkeyPad control", "Settings", "Interface Type", "ECOM")

        Process.Start("bash", Waveshare & " stop").WaitForExit()
        Process.Start("bash", Waveshare & " start").WaitForExit()
        Dim Watch As New Process With {.StartInfo = New ProcessStartInfo("bash", Waveshare & " watch") With
            {.UseShellExecute = False, .RedirectStandardOutput = True}}
        AddHandler Watch.OutputDataReceived, Sub(sender, e) If e.Data IsNot Nothing Then AdapterFrames.Add(e.Data.Trim())
        Watch.Start()
        Watch.BeginOutputReadLine()
        AddHandler AppDomain.CurrentDomain.DomainUnload, Sub()
                                                           Watch.Kill()
                                                           Process.Start("bash", Waveshare & " stop").WaitForExit()
                                                       End Sub

        Dim Ui As New Thread(Sub()
                                 For Each Job In Jobs.GetConsumingEnumerable()
                                     Job()
                                 Next
                             End Sub) With {.IsBackground = True}
        Ui.SetApartmentState(ApartmentState.STA)
        Ui.Start()
    End Sub

    ''' <summary>Runs a test's steps on the program's thread and hands on what they throw.</summary>
    Sub OnUi(Steps As Action)
        Dim Failure As ExceptionDispatchInfo = Nothing
        Dim Done As New ManualResetEventSlim
        Jobs.Add(Sub()
                     Try
                         Steps()
                     Catch ex As Exception
                         Failure = ExceptionDispatchInfo.Capture(ex)
                     End Try
                     Done.Set()
                 End Sub)
        Done.Wait()
        If Failure IsNot Nothing Then Failure.Throw()
    End Sub

    ''' <summary>The default FormMain, shown and with the ECOM adapter detected.</summary>
    Function Form() As FormMain
        Dim Main As FormMain = CANkeyPad_demo.My.MyProject.Forms.FormMain
        If Not Main.Visible Then
            Main.Show()
            PumpUntil(Function() Main.ComboBoxECOMselect.Items.Count > 0)
        End If
        Return Main
    End Function

    Sub PumpUntil(Condition As Func(Of Boolean))
        Dim Time As Stopwatch = Stopwatch.StartNew()
        Do Until Condition() OrElse Time.ElapsedMilliseconds > 3000
            DelayMs(10)
        Loop
    End Sub

    ''' <summary>Calls a control's protected On... method, as a user's action does.</summary>
    Sub Raise(Target As Control, Method As String, e As EventArgs)
        Target.GetType().GetMethod(Method, BindingFlags.Instance Or BindingFlags.NonPublic, Nothing, {e.GetType()}, Nothing).Invoke(Target, {e})
    End Sub

    ''' <summary>Closes the COMs if open and clicks the interface's tab.</summary>
    Sub Choose(Tab As TabPage)
        If Form.ButtonCloseCOMs.Enabled Then Form.ButtonCloseCOMs.PerformClick()
        Form.TabControlCANinterface.SelectedTab = Tab
        Raise(Form.TabControlCANinterface, "OnClick", EventArgs.Empty)
    End Sub

    Sub OpenEcom()
        Choose(Form.TabPageECOMinterface)
        Form.ButtonOpenCOMs.PerformClick()
    End Sub

    ''' <summary>The first Count frames the ECOM stand-in sends from now on.</summary>
    Function EcomFrames(Count As Integer) As String()
        File.WriteAllText(TxFile, "")
        PumpUntil(Function() File.ReadAllLines(TxFile).Length >= Count)
        Return File.ReadAllLines(TxFile).Take(Count).ToArray()
    End Function

    ''' <summary>Appends a frame to the ECOM stand-in's receive file and lets the program take it.</summary>
    Sub EcomReceive(Frame As String)
        Dim Count As Integer = CANrxPacketCount
        File.AppendAllText(RxFile, Frame & vbLf)
        PumpUntil(Function() CANrxPacketCount > Count)
    End Sub

    Sub OpenWaveShare()
        Choose(Form.TabPageWaveShareInterface)
        Form.ButtonRefreshCOMportsWaveShare.PerformClick()
        Form.ComboBoxCOMportsWaveShare.SelectedIndex = -1
        Form.ComboBoxCOMportsWaveShare.SelectedItem = Port
        While AdapterFrames.TryTake(Nothing)
        End While
        Form.ButtonOpenCOMs.PerformClick()
    End Sub

    ''' <summary>The next 20-byte frame at the adapter's end, in hex.</summary>
    Function AdapterFrame() As String
        Dim Frame As String = Nothing
        PumpUntil(Function() AdapterFrames.TryTake(Frame))
        Return Frame
    End Function

    ''' <summary>Writes a data frame at the adapter's end, its checksum off by Skew.</summary>
    Sub AdapterSend(Id As UInteger, Data As Byte(), Optional Skew As Integer = 0)
        Dim Frame(19) As Byte
        Frame(0) = &HAA
        Frame(1) = &H55
        Frame(2) = 1
        Frame(3) = 2
        Frame(4) = 1
        BitConverter.GetBytes(Id).CopyTo(Frame, 5)
        Frame(9) = Data.Length
        Data.CopyTo(Frame, 10)
        Frame(19) = (Frame.Skip(2).Take(17).Sum(Function(B) CInt(B)) + Skew) And &HFF
        Using Adapter As New FileStream(AdapterEnd, FileMode.Open, FileAccess.Write)
            Adapter.Write(Frame, 0, 20)
        End Using
    End Sub

    Function ButtonStatus() As String()
        Return Form.LabelButtonStatus.Select(Function(L) L.Text).ToArray()
    End Function
End Module
