Imports System.IO.Ports
Imports System.Threading

Partial Public Class Form1

    ''' <summary>
    ''' Both ports feed the same DataReceived handler, which tells them apart by its sender
    ''' argument. The buffers and tables are sized here, before any port is opened or any pane is
    ''' shown.
    ''' </summary>
    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ModbusPort = New SerialPort
        CANPort = New SerialPort
        AddHandler ModbusPort.DataReceived, AddressOf Allport_DataReceived
        AddHandler CANPort.DataReceived, AddressOf Allport_DataReceived
        InModbusport()
        InCANport()

        ' A Modbus RTU frame is at most 256 bytes: two characters a byte and CR LF every 32 bytes.
        ReDim RXArray(2 * 256 + 2 * (256 \ 32) - 1)
        LookUpTable = "0123456789ABCDEF"
        ReDim CHParam(3)
        AddressArchives = {0}
        ReDim GridBuffer(79, 2)
        ReDim LinesContain(4)
        ReDim AxisContain(4)
        ParamModbusHold = ""
        ParamModbusInput = ""
        ParamModbusCoil = ""
        Softwareversion.Text = My.Application.Info.Version.ToString()

        ParameterLibrary.CreateObjects()
        ' ParamTable gets one row per CAN_OBJECTS entry, so CreateObjects must run before this
        ' ReDim and before the combo box is filled below.
        ReDim ParamTable(ParameterLibrary.CAN_OBJECTS.Length - 1, 1)
        ReDim ParamTableModbus(800, 1)
        InitializeElements()
        ' The blank first item shifts every parameter down by one, so combo item i+1 is
        ' CAN_OBJECTS(i), and SelectedIndex 0 starts with nothing chosen.
        ObjSender1Modbus.Items.Add("")
        For Each Obj In ParameterLibrary.CAN_OBJECTS
            ObjSender1Modbus.Items.Add(Obj.Name)
        Next
        ObjSender1Modbus.SelectedIndex = 0
        ObjSender2Modbus.Items.AddRange({"Read", "Write"})

        AddHandler FormClosing, AddressOf BrarotiaIntClosing
        AddHandler FormClosed, AddressOf Form1_FormClosed
        ' All three panes and their tool panels are stacked at one location, so
        ' Connectionbutton_Click switches between them only by changing Visible.
        StatePane.Location = ParametrsPane.Location
        ConnectionPanel.Location = ParametrsPane.Location
        ToolUsePanelParameter.Location = ToolUsePanelConnection.Location
        ToolUsePanelState.Location = ToolUsePanelConnection.Location
        ' A Nothing sender matches neither Parametersbutton nor Statebutton, so the form opens on
        ' the Connection pane.
        Connectionbutton_Click(Nothing, Nothing)

        ' Mono's SerialPort never raises DataReceived, so an open port with bytes waiting is polled.
        If Type.GetType("Mono.Runtime") IsNot Nothing Then
            ' The loop checks both ports every 5 ms and passes Nothing as the event args, so
            ' Allport_DataReceived must not use e. Exceptions are swallowed so that a port closing
            ' between IsOpen and BytesToRead does not end the thread.
            Dim Poll As New Thread(Sub()
                                       Do
                                           Thread.Sleep(5)
                                           Try
                                               If ModbusPort.IsOpen AndAlso ModbusPort.BytesToRead > 0 Then Allport_DataReceived(ModbusPort, Nothing)
                                               If CANPort.IsOpen AndAlso CANPort.BytesToRead > 0 Then Allport_DataReceived(CANPort, Nothing)
                                           Catch ex As Exception
                                           End Try
                                       Loop
                                   End Sub)
            ' As a background thread it does not keep the process alive after the form closes.
            Poll.IsBackground = True
            Poll.Start()
        End If
    End Sub

    ''' <summary>
    ''' Start stamps the reference time. A later call with False sets TimePassed to the seconds
    ''' since that stamp, so a start at 10.0 s and a check at 11.5 s give 1.5. The fields are
    ''' Shared, so a second timed wait started inside another would reset the first one's clock.
    ''' </summary>
    Public Shared Sub seeTime(Start As Boolean)
        If Start Then
            TimeStart = Now
            TimePassed = 0
        Else
            TimeNow = Now
            TIMEspan_ = TimeNow - TimeStart
            TimePassed = TIMEspan_.TotalSeconds
        End If
    End Sub

    ''' <summary>
    ''' The control named ObjName below the control named ParentName, or anywhere in the form when
    ''' ParentName is Nothing; names compare without case. Nothing when there is none.
    ''' </summary>
    Public Function SearchObj(ObjName As String, ParentName As String) As Object
        ' Controls.Find with True searches all nested children, and only the first match is
        ' returned. The parent name is also looked up across the whole form.
        Dim Root As Control = Me
        If ParentName IsNot Nothing Then
            Dim Parents As Control() = Controls.Find(ParentName, True)
            If Parents.Length = 0 Then Return Nothing
            Root = Parents(0)
        End If
        Dim Found As Control() = Root.Controls.Find(ObjName, True)
        If Found.Length = 0 Then Return Nothing
        Return Found(0)
    End Function

    Public Sub ResetError_Click()
        ' ErrorValueOK is cleared first, so only a reply during the pulse ends the wait early. The
        ' lambda reads the field on each check instead of copying its value, and ResetErrorNow
        ' stays True only while the pulse runs.
        ResetErrorNow = True
        ErrorValueOK = False
        PulseResetCoil("Reseterror", "Reset error", Function() ErrorValueOK)
        ResetErrorNow = False
    End Sub

    Public Sub ResetSoftware_Click(sender As Object, e As EventArgs)
        ' Same pulse as ResetError_Click, but it watches CoilValueOK and keeps ResetSoftwareNow
        ' True while it runs.
        ResetSoftwareNow = True
        CoilValueOK = False
        PulseResetCoil("Softwarereset", "Software reset", Function() CoilValueOK)
        ResetSoftwareNow = False
    End Sub

    ''' <summary>
    ''' Switching the table's coil pane on writes the coil, the read brings the reply that the reset
    ''' waits for, and switching it off again writes the bit back to 0; then the State lamp goes off.
    ''' </summary>
    Private Sub PulseResetCoil(CoilControl As String, LampName As String, Replied As Func(Of Boolean))
        Dim ResetCoil As CoilParameter = SearchObj(CoilControl, Nothing)
        ResetCoil.Value(ResetCoil, "1")
        DataManagement.OneObjSender(CoilControl, "read")
        seeTime(True)
        ' The wait ends on the first check where Replied() is True, or once more than 1 second has
        ' passed. Or does not short-circuit, so Replied() is called on every pass.
        Do
            WaitertimeC(5)
            seeTime(False)
        Loop Until Replied() Or TimePassed > 1
        ResetCoil.Value(ResetCoil, "0")
        Dim Lamp As CoilParameter = SearchObj(LampName, "StatePane")
        Lamp.Value(Lamp, "0")
    End Sub

    Private Sub Connectionbutton_Click(sender As Object, e As EventArgs) Handles Connectionbutton.Click, Parametersbutton.Click, Statebutton.Click
        ' TabControl1_Click passes Nothing, which shows the Connection pane.
        ParametersPaneON = sender Is Parametersbutton
        StatePaneON = sender Is Statebutton
        ConnectionPaneON = Not (ParametersPaneON Or StatePaneON)
        ConnectionPanel.Visible = ConnectionPaneON
        ToolUsePanelConnection.Visible = ConnectionPaneON
        ParametrsPane.Visible = ParametersPaneON
        ToolUsePanelParameter.Visible = ParametersPaneON
        StatePane.Visible = StatePaneON
        ToolUsePanelState.Visible = StatePaneON
    End Sub

    Private Sub ConnectCAN_Click(sender As Object, e As EventArgs) Handles ConnectCAN.Click
        ' Node 5 gives AddressCAN "605". OneObjSender and the requests below put this string in
        ' front of every SDO frame.
        AddressDecimal = NodeIDCAN.Value
        AddressCAN = Hex(&H600 + AddressDecimal)
        ' An already open port is not reopened, but the flags, settings and start-up commands
        ' below still run. If Open fails, the method returns before ConnCAN is set.
        If Not CANPort.IsOpen Then
            If COMPortCAN.SelectedItem Is Nothing Then COMPortCAN.SelectedIndex = 0
            CANPort.PortName = COMPortCAN.SelectedItem
            If BaudRateBox.SelectedItem Is Nothing Then BaudRateBox.SelectedIndex = 4
            If ParityBox.SelectedItem Is Nothing Then ParityBox.SelectedIndex = 0
            Try
                CANPort.Open()
            Catch ex As Exception
                MsgBox(ex.Message, vbCritical, "")
                Exit Sub
            End Try
        End If
        ConnCAN = True
        ' Re-runs the two selection handlers so the current baud rate and parity choices are
        ' applied to the connection.
        BaudRateBox_SelectedIndexChanged(BaudRateBox, Nothing)
        ParityBox_SelectedIndexChanged(ParityBox, Nothing)
        UsedPort = COMPortCAN.SelectedItem
        Connection.BackColor = Color.Chartreuse
        Connection.Text = "Connected"
        ' These two commands go out in this order once the port is open, each ended by a carriage
        ' return.
        DataManagement.CANWriteLog("S4" & vbCr)
        DataManagement.CANWriteLog("O" & vbCr)

        ' Start count (2059 sub 4) and firmware version (1018 sub 3), handled by CANDisplay while
        ' NstartRequest is set.
        NstartRequest = True
        Nstart.Text = ""
        Firmwareversion.Text = ""
        seeTime(True)
        Do
            ' The frame splits as length "8", command "40", swapped index "5920" and sub-index
            ' "04", then four zero data bytes. The second request uses the same command with
            ' "1810" and "03". Both are resent about every 20 units of WaitertimeC until the two
            ' fields are filled or 2 seconds pass.
            DataManagement.CANWriteLog(AddressCAN & "84059200400000000")
            WaitertimeC(10)
            DataManagement.CANWriteLog(AddressCAN & "84018100300000000")
            WaitertimeC(10)
            seeTime(False)
        Loop Until TimePassed > 2 Or (Nstart.Text <> "" And Firmwareversion.Text <> "")
        NstartRequest = False
    End Sub

    Private Sub ReadAll_Click(sender As Object, e As EventArgs) Handles ReadAll.Click, WriteAll.Click, SaveAll.Click
        ' A drive must be connected over either link. SaveAll is the only sender that reaches the
        ' final Else.
        If ConnCAN = False And ConnModbus = False Then
            MsgBox("For this, try to connect the drive first", MsgBoxStyle.Information)
        ElseIf sender Is ReadAll Then
            ComFunction.ReadAllParam()
        ElseIf sender Is WriteAll Then
            ComFunction.WriteAllParam()
        Else
            ComFunction.SaveAllParam()
        End If
    End Sub

    Private Sub RefreshDI_Click(sender As Object, e As EventArgs) Handles RefreshDI.Click
        ' RefreshDIstate is True only while the read request and the WaitertimeD wait run.
        RefreshDIstate = True
        DataManagement.OneObjSender("Digital Input Bytes", "read")
        WaitertimeD(3)
        RefreshDIstate = False
    End Sub

    Private Sub EntryPassword_TextChanged(sender As Object, e As EventArgs) Handles EntryPassword.TextChanged
        PSW_AlreadyTexted = EntryPassword.Text
    End Sub

    Private Sub EntryPassword_KeyPress(sender As Object, e As KeyPressEventArgs) Handles EntryPassword.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then
            ' Unlocks only when the typed text and HLPassword are both non-empty and equal. A
            ' wrong entry therefore locks the oscilloscope again, and later typing changes nothing
            ' until the next Enter.
            PSW_AlreadySetted = PSW_AlreadyTexted <> "" AndAlso HLPassword <> "" AndAlso PSW_AlreadyTexted = HLPassword
            Oscilloscope.UnlockedPSSW = PSW_AlreadySetted
        End If
    End Sub

    Private Sub ControlPform_Click(sender As Object, e As EventArgs) Handles ControlPform.Click
        ControlPanel.Show()
    End Sub

    Private Sub Diagnosimage_Click(sender As Object, e As EventArgs) Handles Diagnosimage.Click
        DiagnosticPanel.Show()
    End Sub

    Private Sub OscilloscopeStart_Click(sender As Object, e As EventArgs) Handles OscilloscopeStart.Click
        Oscilloscope.Show()
    End Sub

    Private Sub NMT_Click(sender As Object, e As EventArgs) Handles EOperatNMT.Click, EPreOperatNMT.Click, EStopNMT.Click, ResetNodeNMT.Click, ResetCommNMT.Click
        ' "01" is the EOperatNMT command. Node 10 with ResetNodeNMT gives "0A", and the frame
        ' "0002810A" is built from ID "000", length "2", command and node. Broadcast uses node
        ' "00".
        Dim Command As String = "01"
        If sender Is EPreOperatNMT Then
            Command = "80"
        ElseIf sender Is EStopNMT Then
            Command = "02"
        ElseIf sender Is ResetNodeNMT Then
            Command = "81"
        ElseIf sender Is ResetCommNMT Then
            Command = "82"
        End If
        Dim Node As String = If(BroadcastNMT.Checked, "00", CInt(NodeNMT.Value).ToString("X2"))
        DataManagement.CANWriteLog("0002" & Command & Node)
    End Sub

    Private Sub SyncButt_Click(sender As Object, e As EventArgs) Handles SyncButt.Click, Sync.Tick
        ' ID "080" with length "0", shared by the button and each Sync timer tick.
        DataManagement.CANWriteLog("0800")
    End Sub

    Private Sub Cyclicsync_CheckedChanged(sender As Object, e As EventArgs) Handles Cyclicsync.CheckedChanged
        ' The interval is read only when the box is toggled, so a later edit to IntervalSync takes
        ' effect only after toggling it again.
        Sync.Interval = Val(IntervalSync.Text)
        Sync.Enabled = Cyclicsync.Checked
    End Sub

    Private Sub HeartbitprdChckbx_CheckedChanged(sender As Object, e As EventArgs) Handles HeartbitprdChckbx.CheckedChanged
        Heartbeatproducer.Interval = Val(HeartbitProdInterval.Text)
        Heartbeatproducer.Enabled = HeartbitprdChckbx.Checked
        HeartbeatProdmexchange = HeartbitprdChckbx.Checked
    End Sub

    ''' <summary>
    ''' HeartbitProducer holds the producer's node id in hex; its state byte is 05, operational.
    ''' </summary>
    Private Sub Heartbeatproducer_Tick(sender As Object, e As EventArgs) Handles Heartbeatproducer.Tick
        IsDifferentMessage = True
        ' HeartbitProducer "5" gives ID 705, so the frame is "705" + length "1" + "05". Text that
        ' is not hex makes Convert.ToInt32 throw. IsDifferentMessage is True only during this
        ' send.
        DataManagement.CANWriteLog(Hex(&H700 + Convert.ToInt32(HeartbitProducer.Text, 16)) & "105")
        IsDifferentMessage = False
    End Sub

    Private Sub NodeidExpedited_TextChanged(sender As Object, e As EventArgs) Handles NodeidExpedited.TextChanged
        ' Node 5 gives TX "605" and RX "585".
        TXaddr.Text = Hex(&H600 + NodeidExpedited.Value)
        RXaddr.Text = Hex(&H580 + NodeidExpedited.Value)
    End Sub

    Private Sub ReadExped_Click(sender As Object, e As EventArgs) Handles ReadExped.Click, WriteExped.Click
        ' INT8/UINT8 take one byte, INT16/UINT16 two and the rest four, which picks the command.
        Dim DataType As Integer = Math.Max(Mexdatatype.SelectedIndex, 0)
        Dim Size As Integer = {1, 1, 2, 2, 4, 4, 4}(DataType)
        Dim Command As String = {"4F", "4B", "", "43"}(Size - 1)
        Dim Data As String = "00000000"
        If sender Is WriteExped Then
            Command = {"2F", "2B", "", "23"}(Size - 1)
            Data = DataConvert.DecimalToHexMessage(ValueExp.Text, DataType, False)
            ' If the value cannot be converted, nothing is sent.
            If Data = "" Then Exit Sub
        End If
        ' Padding then swapping the halves turns "1018" into "1810", and a sub-index "3" becomes
        ' "03".
        Dim Index As String = IndexExp.Text.PadLeft(4, "0"c)
        ' CANDisplay maps every reply while ExpSDOOn is set, a write's 60 acknowledge too, so only a
        ' read sets it.
        ExpSDOOn = sender Is ReadExped
        DataManagement.CANWriteLog(TXaddr.Text & "8" & Command & Mid(Index, 3, 2) & Mid(Index, 1, 2) & SubindexExp.Text.PadLeft(2, "0"c) & Data)
        WaitertimeD(3)
        ExpSDOOn = False
    End Sub

End Class
