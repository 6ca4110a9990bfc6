' Owns one serial link to the device and a background thread that takes it through a connect
' handshake, then either answers simulation sample requests or runs one host request at a time. UI
' code picks a port with InitializeComm, starts a session by setting CommMode and then
' ConnectStatus to ConnectInit, and posts work by setting HostRequest. CommMonitorThread reads
' these shared module fields on each pass and dispatches on them. Host commands are 4-byte packets
' answered by 4-byte replies that ReceiveSingleHostReplyPacket checks, and results land in module
' arrays and lists. Each Host routine ends in CompleteHostRequest, and failures reach the UI only
' as text in CommThreadError.
Imports System.Threading
Imports System.IO.Ports

Module CommSupport

    Public Enum CommModes

        Uninitialized
        Initialized
        SimMode
        HostMode
        ErrorMode

    End Enum
    ''' <summary>
    ''' Read by the comm thread to pick the connect probe and to gate some host commands. Set by
    ''' InitializeComm, DeactivateComm, the Start routines and the thread's ConnectFail step.
    ''' </summary>
    Public CommMode As CommModes


    Public Enum ConnectStatii

        None
        ConnectInit
        Connecting
        SimStandby
        SimConnect
        SimActive
        HostConnect
        ConnectFail

    End Enum
    ''' <summary>
    ''' State of the comm thread's loop. UI code writes ConnectInit to start a session, and the
    ''' thread moves it through Connecting to a sim or host state, or to ConnectFail.
    ''' </summary>
    Public ConnectStatus As ConnectStatii

    Private CommThread As Thread
    ''' <summary>
    ''' One port shared by the UI and comm threads. ActivateCommPort configures and opens it, and
    ''' DeactivateCommPort closes it.
    ''' </summary>
    Public CommPort As New SerialPort
    ''' <summary>
    ''' Set by CommPortRxData whenever DataReceived fires, and waited on by the sim states before
    ''' they drain the port. As a ManualResetEvent it stays signalled until something calls Reset.
    ''' </summary>
    Public CommThreadSignalEvent As New ManualResetEvent(False)
    ''' <summary>
    ''' Signalled by CompleteHostRequest when a host request ends, whether it worked or not. Nothing
    ''' in this module resets it, so a waiter must reset it before posting the next request.
    ''' </summary>
    Public HostRequestCompletionEvent As New ManualResetEvent(False)
    ''' <summary>
    ''' Kept in one field so RemoveCommHandler detaches exactly the delegate that AddCommHandler
    ''' attached.
    ''' </summary>
    Private RxEventHandler As New SerialDataReceivedEventHandler(AddressOf CommPortRxData)
    ''' <summary>
    ''' An empty string means no error. The Start routines clear it, and the thread fills it with
    ''' the text shown to the user.
    ''' </summary>
    Public CommThreadError As String = Nothing
    Public SimPOST As Boolean

    Public Enum HostRequestModes

        Idle
        FlightDataUpload
        FlightDataErase
        FlightDataEraseAll
        FlightDataSegmentTest
        FlightLogUpload
        FlightLogResetStats
        FlightLogResetAll
        DiagsInput
        DiagsDrogue
        DiagsMain
        DiagsAux
        SettingsRead
        SettingsWrite
        BatchNumberRead

    End Enum
    ''' <summary>
    ''' Work order for the thread while ConnectStatus is HostConnect. The UI sets a mode, the thread
    ''' runs the matching routine, and CompleteHostRequest puts it back to Idle.
    ''' </summary>
    Public HostRequest As HostRequestModes

    ''' <summary>
    ''' Filled by HostFlightDataSegmentTest from each segment's two reply bytes.
    ''' HostFlightDataEraseAll sets an entry to &amp;HFFFF as it erases that segment.
    ''' </summary>
    Public ActiveFlightDataSegment(15) As Integer '0..15 (0 based)
    Public FlightLogData(15) As Integer
    Public SettingsList As New List(Of Integer)
    ''' <summary>
    ''' Replaced by a new list at the start of each upload, then filled with one sample per reply
    ''' packet.
    ''' </summary>
    Public DataUploadList As New List(Of Short)

    ''' <summary>
    ''' Nothing gives a Byte the value 0. The connect handshake stores any reply byte above 128
    ''' here.
    ''' </summary>
    Public FirmwareVersion As Byte = Nothing
    Public DiagVoltageData(3) As Single
    Public DiagUserData As Integer
    Public DiagBaroData As Integer
    Public DiagTempData As Integer
    Public DiagLoopMode As Boolean
    Public DiagBatchNumber As Integer

    Private RxByte As Byte
    Private RxBuffer(16) As Byte
    ''' <summary>
    ''' Outgoing buffer. ReceiveSingleHostReplyPacket expects the reply's first byte to match byte
    ''' 0, so a command must be written here before its reply is read; SendSimData also overwrites
    ''' bytes 0 and 1.
    ''' </summary>
    Private TxBuffer(16) As Byte
    Public ConnectCount As Integer
    Private RxIndex As Integer
    Private RxAbort As Boolean
    Private RxPacket As Boolean


    ' -------------------------
    '  Data Channel Activation
    ' -------------------------


    Public Function ActivateCommPort()

        ' Fixed link settings are 9600 baud, 8 data bits, one stop bit and no parity. The result
        ' is True or False boxed as Object, which callers test with = True.
        Try

            CommPort.PortName = My.Settings.PortName
            CommPort.BaudRate = 9600
            CommPort.DataBits = 8
            CommPort.StopBits = StopBits.One
            CommPort.Parity = Parity.None
            CommPort.ReadBufferSize = 32768
            ' Bounds how long ReadByte and Read block. A Read with no bytes available throws
            ' TimeoutException after 2000 ms.
            CommPort.ReadTimeout = 2000
            CommPort.Open()

            ' DataReceived is raised for each byte, because in a simulation the altimeter asks for
            ' each sample with a single byte and waits for the reply.
            CommPort.ReceivedBytesThreshold = 1

            CommPort.DiscardOutBuffer()
            CommPort.DiscardInBuffer()

            Return True

        Catch ex As Exception

            MainForm.ErrorDialog("Unable to Open Port " + My.Settings.PortName + vbCr + ex.Message)
            ' Clearing the saved name makes the next InitializeComm take the unset path and
            ' re-enable port choice, instead of retrying the same port.
            My.Settings.PortName = Nothing
            Return False
        End Try

    End Function


    ' ---------------------
    '  Free Data Channel
    ' ---------------------


    Public Function DeactivateCommPort()

        ' On failure no value is returned, so the default Nothing reaches the caller and its =
        ' True test fails.
        Try
            CommPort.Close()
            Return True
        Catch ex As Exception
            MainForm.ErrorDialog("Unable to Close Port " + My.Settings.PortName + vbCr + ex.Message)
        End Try

    End Function


    ' ----------------------------------
    '  Comm Monitor Thread Cration Call
    ' ----------------------------------


    Public Function LaunchCommThread() As Boolean

        Try
            ' A background thread does not keep the process alive. The loop itself stops once
            ' MainForm.SystemRunning turns False.
            CommThread = New Thread(AddressOf CommMonitorThread)
            With CommThread
                .Name = "RRC3_Comm"
                .Priority = ThreadPriority.AboveNormal
                .IsBackground = True
                .Start()
            End With
            Return True

        Catch ex As Exception
            MainForm.ErrorDialog("Unable to Launch Communcations Thread " + CommThread.Name + vbCr + ex.Message)
            Return False
        End Try

    End Function


    ' --------------------------------
    '  Add Parse routine RX Handler
    ' --------------------------------

    Public Function AddCommHandler() As Boolean

        Try

            ' After this, CommPortRxData runs on the port's own event thread each time
            ' DataReceived fires.
            AddHandler CommPort.DataReceived, RxEventHandler
            Return True

        Catch ex As Exception
            MainForm.ErrorDialog("Unable to Add RX Data Handler" + ex.Message)
            Return False
        End Try

    End Function

    Public Function RemoveCommHandler() As Boolean

        Try

            RemoveHandler CommPort.DataReceived, RxEventHandler
            Return True

        Catch ex As Exception
            MainForm.ErrorDialog("Unable to Remove RX Data Handler" + ex.Message)
            Return False
        End Try

    End Function

    ' ------------------------
    '  Port Combo Box Toggle
    ' ------------------------


    Public Sub ActivatePortComboBox()

        MainForm.PortComboBox.ResetText()
        MainForm.PortComboBox.Enabled = True
        MainForm.PortClearButton.Enabled = False

    End Sub

    Public Sub DeactivatePortComboBox()

        ' Shows the saved port as a locked selection, and PortClearButton becomes the way back to
        ' an open box.
        MainForm.PortComboBox.Items.Add(My.Settings.PortName)
        MainForm.PortComboBox.SelectedItem = My.Settings.PortName
        MainForm.PortComboBox.Enabled = False
        MainForm.PortClearButton.Enabled = True

    End Sub


    ' --------------------------
    '  Initialize Data Channel
    ' --------------------------


    Public Sub InitializeComm()


        'Test to see if we have already executed this code at least once
        If My.Settings.PortName <> Nothing Then

            ' Reached only when a port name is saved; VB compares an empty string equal to
            ' Nothing, so empty counts as unset. Both the open and the handler attach must succeed
            ' to reach Initialized, and either failure gives ErrorMode with the box left as it
            ' was.
            If ActivateCommPort() = True Then

                If AddCommHandler() = True Then

                    DeactivatePortComboBox()
                    CommMode = CommModes.Initialized

                Else

                    CommMode = CommModes.ErrorMode

                End If

            Else

                CommMode = CommModes.ErrorMode

            End If

        Else

            ActivatePortComboBox()
            CommMode = CommModes.Uninitialized

        End If

        ' Drops any session in progress, because None parks the comm thread in its 500 ms sleep.
        ConnectStatus = ConnectStatii.None

        MainForm.UpdateStatusBar()

    End Sub


    ' -------------------------
    '  Deactivate Active Comm
    ' -------------------------


    Public Sub DeactivateComm()



        ' The handler is detached before the port closes. The port name is cleared only when both
        ' steps succeed, but the combo box is unlocked either way.
        If RemoveCommHandler() = True Then

            If DeactivateCommPort() = True Then

                My.Settings.PortName = Nothing
                CommMode = CommModes.Uninitialized

            Else

                CommMode = CommModes.ErrorMode

            End If

        Else

            CommMode = CommModes.ErrorMode

        End If

        ActivatePortComboBox()
        ConnectStatus = ConnectStatii.None

        MainForm.UpdateStatusBar()

    End Sub


    ' --------------------------
    '  Launch Simulator Connect
    ' --------------------------


    Public Sub StartSimConnect()

        ' Clears the last session's error, so the UI sees only errors from this attempt.
        CommThreadError = ""

        If My.Settings.PortName = Nothing Then
            MainForm.ErrorDialog("No Comm Port Active" + vbCr + "Please define an active port on the Preferences Page")
            Exit Sub
        End If

        ' CommMode is written before ConnectStatus because the thread reads CommMode to choose its
        ' probe character once it acts on ConnectInit.
        CommMode = CommModes.SimMode
        ConnectStatus = ConnectStatii.ConnectInit

    End Sub


    ' ---------------------
    '  Launch Host Connect
    ' ---------------------


    Public Sub StartHostConnect()

        CommThreadError = ""

        If My.Settings.PortName = Nothing Then
            MainForm.ErrorDialog("No Comm Port Active" + vbCr + "Please define an active port on the Preferences Page")
            Exit Sub
        End If

        CommMode = CommModes.HostMode
        ConnectStatus = ConnectStatii.ConnectInit

    End Sub

    ' -----------------------------------------
    '  Host Reply Fail Error Text
    ' -----------------------------------------

    Public Sub SetHostReplyFailError()

        ' Only sets the message. The caller still ends the request with CompleteHostRequest.
        CommThreadError = "Comm Monitor Fail or Timeout" + vbCr + vbCr + _
                          "- Power off RRC3" + vbCr + _
                          "- Disconnect/Reconnect USB Dongle" + vbCr + _
                          "- Reselect COM Port in Preferences" + vbCr + _
                          "- Retry Host or Sim Connect"

    End Sub


    ' ---------------------------
    '  Global RX Packet Handlers
    ' ---------------------------

    Public Sub CommPortRxData()

        ' Runs on the port's event thread and only wakes the comm thread, so all reading stays on
        ' the comm thread.
        CommThreadSignalEvent.Set()

    End Sub

    Public Sub SendSimData(ByVal Launched As Boolean)

        Dim TxData As Short

        ' Answers one sim sample request with two bytes, low byte first.
        TxData = SimSupport.CalcSimData(Launched)

        ' For example, TxData 1000 is &H03E8, so TxBuffer(0) is 232 and TxBuffer(1) is 3.
        TxBuffer(0) = TxData And 255
        TxBuffer(1) = (TxData And 65280) >> 8

        CommPort.Write(TxBuffer, 0, 2)

    End Sub

    Public Sub CompleteHostRequest()

        ' Completion is signalled whether the request succeeded or not; failure is reported only
        ' through CommThreadError. Idle is set first, so a request posted as soon as the waiter
        ' wakes is not overwritten.
        HostRequest = HostRequestModes.Idle
        HostRequestCompletionEvent.Set()

    End Sub

    Public Function ReceiveSingleHostReplyPacket() As Boolean

        Dim ReplyValid As Boolean = False
        Dim Timeout As Integer

        ' Zeroing bytes 0 to 3 means a short read leaves zeros, not bytes from the previous reply.
        RxIndex = 0
        RxBuffer(0) = 0
        RxBuffer(1) = 0
        RxBuffer(2) = 0
        RxBuffer(3) = 0

        ' Polls up to 200 times, sleeping 1 ms each time, for a full 4-byte reply. Sleep(1) often
        ' lasts longer than 1 ms, so the wait is at least about 200 ms.
        Timeout = 200
        Do Until (CommPort.BytesToRead >= 4) Or (Timeout <= 0)
            Threading.Thread.Sleep(1)
            Timeout = Timeout - 1
        Loop
        ' The read runs even after the poll times out. It returns the bytes that are there, or, if
        ' none arrive within ReadTimeout, throws TimeoutException, which the thread's Catch turns
        ' into an error and a completed request.
        CommPort.Read(RxBuffer, 0, 4)

        ' A reply counts only if it arrived within the poll, echoes the command byte in byte 0,
        ' and has 44 or 46 in byte 3. HostFlightDataUpload uses 46 to detect the last packet.
        If (Timeout > 0) And (TxBuffer(0) = RxBuffer(0)) And ((RxBuffer(3) = 44) Or (RxBuffer(3) = 46)) Then
            ReplyValid = True
        End If

        Return ReplyValid

    End Function


    ' ------------------------------
    '  Host Flight Data Segmet Test
    ' ------------------------------


    Public Sub HostFlightDataSegmentTest()

        Dim AddressIndex As Byte

        For AddressIndex = 0 To 15

            ' Most commands use this request layout: a letter, an address or index, then '-' and
            ' '?' as filler. Replies carry a 16-bit value in bytes 1 and 2.
            TxBuffer(0) = Asc("F")
            TxBuffer(1) = AddressIndex
            TxBuffer(2) = Asc("-")
            TxBuffer(3) = Asc("?")

            CommPort.Write(TxBuffer, 0, 4)

            If ReceiveSingleHostReplyPacket() = True Then

                ' The low byte comes first, so bytes 16 and 1 give 16 + 1 * 256 = 272. A failed
                ' reply stops the scan and leaves later entries as they were.
                ActiveFlightDataSegment(AddressIndex) = RxBuffer(1) + RxBuffer(2) * 256

            Else

                SetHostReplyFailError()
                Exit For

            End If

        Next

        CompleteHostRequest()

    End Sub


    ' ----------------------------------
    '  Host Flight Data Erase Selected
    ' ----------------------------------


    Public Sub HostFlightDataErase()

        TxBuffer(0) = Asc("E")
        ' Erases only the segment selected on FlightDataManagerForm. The reply is checked for
        ' validity, and no data comes back.
        TxBuffer(1) = FlightDataManagerForm.ActiveSegmentIndex
        TxBuffer(2) = Asc("-")
        TxBuffer(3) = Asc("?")

        CommPort.Write(TxBuffer, 0, 4)

        If ReceiveSingleHostReplyPacket() = False Then
            SetHostReplyFailError()
        End If

        CompleteHostRequest()

    End Sub


    ' ------------------------------------------
    '  Host Flight Data Erase All Force & Check
    ' ------------------------------------------


    Public Sub HostFlightDataEraseAll()

        Dim SegmentSelect As Byte
        Dim ReplyOK As Boolean

        Do

            ' SegmentSelect starts at 0, the Byte default. Each entry is marked &HFFFF before its
            ' command is sent, so a segment whose reply fails is already marked.
            ActiveFlightDataSegment(SegmentSelect) = &HFFFF
            TxBuffer(0) = Asc("E")
            TxBuffer(1) = SegmentSelect
            TxBuffer(2) = Asc("-")
            TxBuffer(3) = Asc("?")

            CommPort.Write(TxBuffer, 0, 4)

            ' Incremented before the reply is read, so Loop Until ends after segment 15's reply,
            ' when the count reaches 16, or at the first bad reply.
            SegmentSelect = SegmentSelect + 1
            ReplyOK = ReceiveSingleHostReplyPacket()

        Loop Until (ReplyOK = False) Or (SegmentSelect = 16)

        If (ReplyOK = False) Then
            SetHostReplyFailError()
        End If

        CompleteHostRequest()

    End Sub


    ' -------------------------------
    '   Host Single Flight Data Read
    ' -------------------------------


    Public Sub HostFlightDataUpload()

        Dim ReplyOK As Boolean

        TxBuffer(0) = Asc("D")
        TxBuffer(1) = FlightDataManagerForm.ActiveSegmentIndex
        TxBuffer(2) = Asc("-")
        TxBuffer(3) = Asc("?")

        CommPort.Write(TxBuffer, 0, 4)

        ' A new list rather than Clear, so a reference taken from an earlier upload keeps its
        ' data.
        DataUploadList = New List(Of Short)

        Do

            ReplyOK = ReceiveSingleHostReplyPacket()
            ' Bytes 1 and 2 form a signed 16-bit sample in the machine's byte order, which is
            ' little-endian on x86; bytes 12 and 254 give -500. The packet with 46 in byte 3 is
            ' stored too, then ends the loop.
            If ReplyOK Then DataUploadList.Add(BitConverter.ToInt16(RxBuffer, 1))

        Loop Until ReplyOK = False Or RxBuffer(3) = 46

        If ReplyOK = False Then
            SetHostReplyFailError()
        End If

        CompleteHostRequest()

    End Sub


    ' -----------------------------
    '  Host Flight Log Read
    ' -----------------------------


    Public Sub HostFlightLogUpload()

        Dim AddressIndex As Byte

        For AddressIndex = 0 To 14

            TxBuffer(0) = Asc("L")
            ' Addresses step by 2, so index 7 asks for address 14, and the 15 reads cover
            ' addresses 0 to 28.
            TxBuffer(1) = AddressIndex * 2
            TxBuffer(2) = Asc("-")
            TxBuffer(3) = Asc("?")

            CommPort.Write(TxBuffer, 0, 4)

            If ReceiveSingleHostReplyPacket() = True Then

                FlightLogData(AddressIndex) = RxBuffer(1) + RxBuffer(2) * 256


            Else

                SetHostReplyFailError()
                Exit For

            End If


        Next

        CompleteHostRequest()

    End Sub


    ' ----------------------------------
    '  Host Flight Log Reset Open Slots
    ' ----------------------------------


    Public Sub HostFlightLogStatsReset()

        Dim StatsSelect As Byte

        ' Resets the entries at addresses 22, 24, 26 and 28, stopping at the first failed reply.
        For StatsSelect = 11 To 14

            TxBuffer(0) = Asc("R")
            TxBuffer(1) = StatsSelect * 2
            TxBuffer(2) = Asc("-")
            TxBuffer(3) = Asc("?")
            CommPort.Write(TxBuffer, 0, 4)
            If ReceiveSingleHostReplyPacket() = False Then
                SetHostReplyFailError()
                Exit For

            End If

        Next

        ' Sent unless CommMode is Initialized. It is still sent after a failed reset above,
        ' because Exit For only leaves the loop.
        If CommMode <> CommModes.Initialized Then

            TxBuffer(0) = Asc("C")
            TxBuffer(1) = Asc("-")
            TxBuffer(2) = Asc("-")
            TxBuffer(3) = Asc("?")
            CommPort.Write(TxBuffer, 0, 4)
            If ReceiveSingleHostReplyPacket() = False Then

                SetHostReplyFailError()


            End If

        End If

        CompleteHostRequest()

    End Sub


    ' ----------------
    '  Host Data Read
    ' ----------------


    Public Sub HostInputDiags()

        Dim DiagSelect As Integer

        For DiagSelect = 0 To 2

            TxBuffer(0) = Asc("V")
            TxBuffer(1) = DiagSelect
            TxBuffer(2) = Asc("-")
            TxBuffer(3) = Asc("?")
            CommPort.Write(TxBuffer, 0, 4)
            If ReceiveSingleHostReplyPacket() = True Then
                ' The raw value is divided by 51.42, so a raw reading of 617 gives about 12.0.
                DiagVoltageData(DiagSelect) = (RxBuffer(1) + RxBuffer(2) * 256) / 51.42
            Else
                SetHostReplyFailError()
                Exit For

            End If

        Next

        ' The U, B and T reads are each sent unless CommMode is Initialized. A failed reply sets
        ' the error, but the later reads still run.
        If CommMode <> CommModes.Initialized Then

            TxBuffer(0) = Asc("U")
            TxBuffer(1) = Asc("-")
            TxBuffer(2) = Asc("-")
            TxBuffer(3) = Asc("?")
            CommPort.Write(TxBuffer, 0, 4)
            If ReceiveSingleHostReplyPacket() = True Then
                DiagUserData = RxBuffer(1) + RxBuffer(2) * 256
            Else
                SetHostReplyFailError()

            End If

        End If

        If CommMode <> CommModes.Initialized Then

            TxBuffer(0) = Asc("B")
            TxBuffer(1) = Asc("-")
            TxBuffer(2) = Asc("-")
            TxBuffer(3) = Asc("?")
            CommPort.Write(TxBuffer, 0, 4)
            If ReceiveSingleHostReplyPacket() = True Then
                DiagBaroData = RxBuffer(1) + RxBuffer(2) * 256
            Else
                SetHostReplyFailError()

            End If

        End If

        If CommMode <> CommModes.Initialized Then

            TxBuffer(0) = Asc("T")
            TxBuffer(1) = Asc("-")
            TxBuffer(2) = Asc("-")
            TxBuffer(3) = Asc("?")
            CommPort.Write(TxBuffer, 0, 4)
            If ReceiveSingleHostReplyPacket() = True Then
                DiagTempData = RxBuffer(1) + RxBuffer(2) * 256
            Else
                SetHostReplyFailError()

            End If

        End If

        CompleteHostRequest()

    End Sub


    ' ----------------
    '  Host Data Write
    ' ----------------


    Public Sub HostActivationCommand(ByVal Output As Byte)

        ' Output 0, 1 or 2 comes from the DiagsDrogue, DiagsMain or DiagsAux request. Only the
        ' reply's validity is checked.
        TxBuffer(0) = Asc("A")
        TxBuffer(1) = Output
        TxBuffer(2) = Asc("-")
        TxBuffer(3) = Asc("?")

        CommPort.Write(TxBuffer, 0, 4)

        If ReceiveSingleHostReplyPacket() = False Then
            SetHostReplyFailError()
        End If

        CompleteHostRequest()

    End Sub


    ' -----------------
    '  Host Settings Read
    ' -----------------


    Public Sub HostSettingsRead()

        Dim SettingsSelect As Byte

        ' Cleared first so each value's list position equals SettingsSelect, which the signed
        ' adjustment below depends on. A failure leaves a partial list.
        SettingsList.Clear()

        For SettingsSelect = 0 To 15

            TxBuffer(0) = Asc("S")
            TxBuffer(1) = SettingsSelect * 2
            TxBuffer(2) = Asc("-")
            TxBuffer(3) = Asc("?")

            CommPort.Write(TxBuffer, 0, 4)
            If ReceiveSingleHostReplyPacket() = True Then
                SettingsList.Add(RxBuffer(1) + RxBuffer(2) * 256)
                ' Settings 9, 12 and 13 are signed. Raw values above 999 are read as negative 16-bit values,
                ' e.g. 65535 gives -1 and 65036 gives -500.
                If SettingsSelect = 9 Or SettingsSelect = 12 Or SettingsSelect = 13 Then
                    If SettingsList(SettingsSelect) > 999 Then
                        SettingsList(SettingsSelect) -= 65536
                    End If
                End If
            Else
                SetHostReplyFailError()
                Exit For

            End If

        Next

        CompleteHostRequest()

    End Sub


    ' ---------------------
    '  Host Data Write
    ' ---------------------


    Public Sub HostSettingsWrite()

        Dim WriteFailed As Boolean
        Dim AddressIndex As Byte

        WriteFailed = False

        For AddressIndex = 0 To 15

            ' SettingsList must hold at least 16 values. A shorter list throws here, and the
            ' thread's Catch ends the request.
            TxBuffer(0) = Asc("M")
            TxBuffer(1) = AddressIndex * 2
            ' Split into low and high bytes. Negative values work because And keeps the
            ' two's-complement bits: -500 gives 12 and 254.
            TxBuffer(2) = SettingsList(AddressIndex) And 255
            TxBuffer(3) = (SettingsList(AddressIndex) And 65280) >> 8

            CommPort.Write(TxBuffer, 0, 4)
            If ReceiveSingleHostReplyPacket() = True Then
                ' The device must echo the letter and both value bytes, with '.' last. Any
                ' mismatch stops the writes.
                If (RxBuffer(0) <> Asc("M")) Or (RxBuffer(1) <> TxBuffer(2)) Or (RxBuffer(2) <> TxBuffer(3)) Or (RxBuffer(3) <> Asc(".")) Then
                    WriteFailed = True
                    Exit For
                End If
            Else
                WriteFailed = True
                Exit For

            End If

        Next

        ' W is sent only after all 16 values were echoed back exactly, and its own reply must be
        ' 'W' with '.' last.
        If WriteFailed = False Then

            TxBuffer(0) = Asc("W")
            TxBuffer(1) = Asc("-")
            TxBuffer(2) = Asc("-")
            TxBuffer(3) = Asc("?")
            CommPort.Write(TxBuffer, 0, 4)
            If ReceiveSingleHostReplyPacket() = True Then
                If (RxBuffer(0) <> Asc("W")) Or (RxBuffer(3) <> Asc(".")) Then
                    WriteFailed = True
                End If
            Else
                WriteFailed = True
            End If

        End If

        If WriteFailed = True Then
            SetHostReplyFailError()
        End If

        CompleteHostRequest()

    End Sub


    ' ---------------------
    '  Batch Number Read
    ' ---------------------


    Public Sub HostBatchNumberRead()

        ' Takes no address. The batch number comes back in bytes 1 and 2, low byte first.
        TxBuffer(0) = Asc("N")
        TxBuffer(1) = Asc("-")
        TxBuffer(2) = Asc("-")
        TxBuffer(3) = Asc("?")

        CommPort.Write(TxBuffer, 0, 4)

        If ReceiveSingleHostReplyPacket() = False Then

            SetHostReplyFailError()

        Else
            DiagBatchNumber = RxBuffer(1) + RxBuffer(2) * 256

        End If

        CompleteHostRequest()

    End Sub


    ' -----------------------------
    '  Global Communcations Thread
    ' ------------------------------


    Public Sub CommMonitorThread()

        ' Checked once per pass, so the thread ends after its current state step once
        ' SystemRunning turns False. A sim state waiting on the event must be woken before it gets
        ' here.
        Do While MainForm.SystemRunning = True

            Try
                Select Case ConnectStatus

                    Case ConnectStatii.None

                        Thread.Sleep(500)

                    Case ConnectStatii.ConnectInit

                        ' 75 probes at 200 ms each allow about 15 seconds before ConnectFail.
                        ConnectCount = 75
                        ConnectStatus = ConnectStatii.Connecting

                    Case ConnectStatii.Connecting

                        ' One probe byte per pass: '&' or '#' in sim mode, depending on SimPOST,
                        ' and '!' otherwise.
                        If CommMode = CommModes.SimMode Then
                            If SimPOST = True Then
                                CommPort.Write("&")
                            Else
                                CommPort.Write("#")
                            End If
                        Else
                            CommPort.Write("!")
                        End If

                        Thread.Sleep(200)

                        If CommPort.BytesToRead > 0 Then

                            ' Drains the whole reply. A byte above 128 is kept as the firmware
                            ' version, '!' or '&' picks the host or sim state, and other bytes are
                            ' ignored.
                            Do Until CommPort.BytesToRead = 0

                                RxByte = CommPort.ReadByte

                                If RxByte > 128 Then

                                    FirmwareVersion = RxByte

                                ElseIf RxByte = Asc("!") Then

                                    ConnectStatus = ConnectStatii.HostConnect

                                ElseIf RxByte = Asc("&") Then

                                    ConnectStatus = ConnectStatii.SimStandby

                                End If

                            Loop

                        Else

                            ' The count drops only on passes with no reply at all. A reply with no
                            ' recognised byte leaves it as is, and probing goes on.
                            ConnectCount -= 1
                            If ConnectCount = 0 Then
                                ConnectStatus = ConnectStatii.ConnectFail
                            End If

                        End If

                    Case ConnectStatii.SimStandby

                        ' Continues once CommPortRxData has signalled. SystemRunning is checked
                        ' again so that a wake during shutdown skips the port.
                        CommThreadSignalEvent.WaitOne()
                        If MainForm.SystemRunning = True Then
                            Do Until CommPort.BytesToRead = 0

                                RxByte = CommPort.ReadByte
                                ' '&' gets a not-launched sample while waiting, and '^' gets one
                                ' too and moves on to SimConnect.
                                If RxByte = Asc("&") Then
                                    SendSimData(False)
                                ElseIf RxByte = Asc("^") Then
                                    SendSimData(False)
                                    ConnectStatus = ConnectStatii.SimConnect
                                End If

                            Loop
                        End If


                    Case ConnectStatii.SimConnect

                        CommThreadSignalEvent.WaitOne()
                        If MainForm.SystemRunning = True Then
                            Do Until CommPort.BytesToRead = 0

                                RxByte = CommPort.ReadByte

                                If RxByte = Asc("^") Then
                                    SendSimData(False)
                                End If

                            Loop
                        End If

                    ' Same as SimConnect, except samples are computed with Launched True.
                    Case ConnectStatii.SimActive

                        CommThreadSignalEvent.WaitOne()
                        If MainForm.SystemRunning = True Then
                            Do Until CommPort.BytesToRead = 0

                                RxByte = CommPort.ReadByte

                                If RxByte = Asc("^") Then
                                    SendSimData(True)
                                End If

                            Loop
                        End If

                    Case ConnectStatii.HostConnect

                        ' Runs one request per pass. Each Host routine calls CompleteHostRequest,
                        ' which sets HostRequest back to Idle so the next pass idles.
                        Select Case HostRequest

                            Case HostRequestModes.Idle

                                Threading.Thread.Sleep(100)
                                ' While idle, stray input is thrown away every 100 ms so it cannot
                                ' be taken as the reply to the next command.
                                CommPort.DiscardInBuffer()

                            Case HostRequestModes.FlightDataSegmentTest

                                HostFlightDataSegmentTest()

                            Case HostRequestModes.FlightDataErase

                                HostFlightDataErase()

                            Case HostRequestModes.FlightDataEraseAll

                                HostFlightDataEraseAll()

                            Case HostRequestModes.FlightDataUpload

                                HostFlightDataUpload()

                            Case HostRequestModes.FlightLogUpload

                                HostFlightLogUpload()

                            Case HostRequestModes.FlightLogResetStats

                                HostFlightLogStatsReset()

                            Case HostRequestModes.DiagsInput

                                HostInputDiags()

                            Case HostRequestModes.DiagsDrogue

                                HostActivationCommand(0)

                            Case HostRequestModes.DiagsMain

                                HostActivationCommand(1)

                            Case HostRequestModes.DiagsAux

                                HostActivationCommand(2)

                            Case HostRequestModes.SettingsRead

                                HostSettingsRead()

                            Case HostRequestModes.SettingsWrite

                                HostSettingsWrite()

                            Case HostRequestModes.BatchNumberRead

                                HostBatchNumberRead()

                            Case HostRequestModes.FlightLogResetAll

                        End Select

                    Case ConnectStatii.ConnectFail

                        CommThreadError = "RRC3 Connection Fail" + vbCr + vbCr + _
                                            "- Power off RRC3" + vbCr + _
                                            "- Disconnect/Reconnect USB Dongle" + vbCr + _
                                            "- Retry Host or Sim Connect"

                        ' Returns to the state InitializeComm leaves: the port is still open, the
                        ' thread is idle, and the error text waits for the UI.
                        CommMode = CommModes.Initialized
                        ConnectStatus = ConnectStatii.None


                End Select

            Catch ex As Exception

                'Set the error flags and give the HMI a nudge to break the sleep/wait loops
                CommThreadError = "Comm Monitor Exception" + vbCr + vbCr + _
                                  "- Power off RRC3" + vbCr + _
                                  "- Disconnect/Reconnect USB Dongle" + vbCr + _
                                  "- Reselect COM Port in Preferences" + vbCr + _
                                  "- Retry Host or Sim Connect"
                ' The request that threw ends here, so it does not run again on the next pass.
                CompleteHostRequest()

            End Try

        Loop

    End Sub


End Module
