' Prepares the oscilloscope window when it loads. It hides Form1's CAN and Modbus log grids, locks
' the plot against mouse zoom and pan, and fills the interval, tracker and four channel selectors.
' It then decides which signal each of the four channels shows. That step reads shared state on
' Form1: CHParam holds one name per channel, ConnCAN or ConnModbus picks the protocol, and
' TimePassed, read after calls to seeTime, bounds every wait. On CAN, an empty CHParam entry makes
' the code write a request frame repeatedly until selectorCH equals that channel's number, a value
' the waiting loop itself never sets. OscilloLoaded is set only once the outer loop has ended.
Partial Public Class Oscilloscope
    Inherits System.Windows.Forms.Form

    Private Sub Oscilloscope_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Captures the window size as it is at load time, before the user can resize the form.
        OscilloscopeSize = Me.Size
        ' Hides both log grids on the main form and updates each toggle's caption and check state
        ' to match, so the grids and their check boxes agree while the oscilloscope is open.
        Form1.DataGridCAN.Visible = False
        Form1.GridVisible.Text = "Log not visible"
        Form1.GridVisible.Checked = False
        Form1.DataGridModbus.Visible = False
        Form1.LogVisibleModbus.Text = "Log not visible"
        Form1.LogVisibleModbus.Checked = False
        ' These five settings turn off mouse-wheel zoom, panning and drag zoom, so the user cannot
        ' change the plot's axis ranges with the mouse.
        DataPlot1.Configuration.ScrollWheelZoom = False
        DataPlot1.Configuration.Pan = False
        DataPlot1.Configuration.LeftClickDragPan = False
        DataPlot1.Configuration.MiddleClickDragZoom = False
        DataPlot1.Configuration.RightClickDragZoom = False
        ' Resets the first-track flag on every load, together with the mouse tracking that is
        ' detached further down.
        IsFirstTrack = True

        ' Sets fixed plot margins once, before the first render below, so the plot area does not
        ' shift when data arrives.
        DataPlot1.Plot.Layout(5, 45, 5, 5, 5)

        ' AddRange appends, so these six entries follow any items the control already holds. Index
        ' 4 picks "100 seconds", the widest preset, only if the list was empty before this call.
        Timeinterval.Items.AddRange(New Object() {"5 seconds", "10 seconds", "20 seconds", "50 seconds", "100 seconds", "Custom"})
        Timeinterval.SelectedIndex = 4
        ' Selects the first tracker option. TrackerSel must already hold at least one item,
        ' because setting index 0 on an empty ComboBox throws.
        TrackerSel.SelectedIndex = 0

        ' Removes any earlier MouseMove subscription to DataPlot1_MouseMove. RemoveHandler does
        ' nothing if none is attached, so the window opens with mouse tracking off.
        RemoveHandler DataPlot1.MouseMove, AddressOf DataPlot1_MouseMove
        ' Only ChanSel1's count is tested, but all four lists are filled together. A count of 0 or
        ' 1 counts as "not yet filled", so a lone item left from earlier triggers a refill.
        If ChanSel1.Items.Count <= 1 Then
            ' When PSW_AlreadySetted is True, each selector is cleared first, dropping any single
            ' existing item, and given the full 48-name list. The short branch below appends its 9
            ' names without clearing.
            If Form1.PSW_AlreadySetted = True Then
                ChanSel1.Items.Clear()
                ChanSel2.Items.Clear()
                ChanSel3.Items.Clear()
                ChanSel4.Items.Clear()
                ' The same names go into every selector so any signal can be put on any channel.
                ' These strings are what CHParam values are matched against when channels are
                ' chosen below.
                ChanSel1.Items.AddRange(New Object() {"Controlword", "Current(U/DC)", "Current(V)", "Current(W)",
                                                     "Current ID", "Current IQ", "Cust. position actual value",
                                                     "Cust. velocity actual value", "Digital input register",
                                                     "Electrical angle", "External speed", "Flt D", "Flt Q",
                                                     "Hall states", "I2T accumulator", "InternalIncrToPositionUnit",
                                                     "InternalUserPositionToIncr", "Internal electrical angle",
                                                     "Internal Id Setpoint", "Internal Iq Setpoint",
                                                     "Internal increment per second", "Internal increment to speedunit",
                                                     "Internal position increments", "Internal velocity demand",
                                                     "Iq rms", "Iq mean", "Iq mean exp", "Linear force",
                                                     "Position actual value", "Position internal value",
                                                     "Position set point", "Power supply voltage", "Status Word",
                                                     "Speed actual value", "Speed set point", "Target torque",
                                                     "Temperature AMB", "Temperature HS", "Torque actual value NM",
                                                     "Torque actual value", "Torque demand", "Torque limit",
                                                     "Torque shaft value", "Voltage(Ah)", "Voltage(Bh)",
                                                     "Voltage(U)", "Voltage(V)", "Voltage(W)"})
                ChanSel2.Items.AddRange(New Object() {"Controlword", "Current(U/DC)", "Current(V)", "Current(W)",
                                                     "Current ID", "Current IQ", "Cust. position actual value",
                                                     "Cust. velocity actual value", "Digital input register",
                                                     "Electrical angle", "External speed", "Flt D", "Flt Q",
                                                     "Hall states", "I2T accumulator", "InternalIncrToPositionUnit",
                                                     "InternalUserPositionToIncr", "Internal electrical angle",
                                                     "Internal Id Setpoint", "Internal Iq Setpoint",
                                                     "Internal increment per second", "Internal increment to speedunit",
                                                     "Internal position increments", "Internal velocity demand",
                                                     "Iq rms", "Iq mean", "Iq mean exp", "Linear force",
                                                     "Position actual value", "Position internal value",
                                                     "Position set point", "Power supply voltage", "Status Word",
                                                     "Speed actual value", "Speed set point", "Target torque",
                                                     "Temperature AMB", "Temperature HS", "Torque actual value NM",
                                                     "Torque actual value", "Torque demand", "Torque limit",
                                                     "Torque shaft value", "Voltage(Ah)", "Voltage(Bh)",
                                                     "Voltage(U)", "Voltage(V)", "Voltage(W)"})
                ChanSel3.Items.AddRange(New Object() {"Controlword", "Current(U/DC)", "Current(V)", "Current(W)",
                                                     "Current ID", "Current IQ", "Cust. position actual value",
                                                     "Cust. velocity actual value", "Digital input register",
                                                     "Electrical angle", "External speed", "Flt D", "Flt Q",
                                                     "Hall states", "I2T accumulator", "InternalIncrToPositionUnit",
                                                     "InternalUserPositionToIncr", "Internal electrical angle",
                                                     "Internal Id Setpoint", "Internal Iq Setpoint",
                                                     "Internal increment per second", "Internal increment to speedunit",
                                                     "Internal position increments", "Internal velocity demand",
                                                     "Iq rms", "Iq mean", "Iq mean exp", "Linear force",
                                                     "Position actual value", "Position internal value",
                                                     "Position set point", "Power supply voltage", "Status Word",
                                                     "Speed actual value", "Speed set point", "Target torque",
                                                     "Temperature AMB", "Temperature HS", "Torque actual value NM",
                                                     "Torque actual value", "Torque demand", "Torque limit",
                                                     "Torque shaft value", "Voltage(Ah)", "Voltage(Bh)",
                                                     "Voltage(U)", "Voltage(V)", "Voltage(W)"})
                ChanSel4.Items.AddRange(New Object() {"Controlword", "Current(U/DC)", "Current(V)", "Current(W)",
                                                     "Current ID", "Current IQ", "Cust. position actual value",
                                                     "Cust. velocity actual value", "Digital input register",
                                                     "Electrical angle", "External speed", "Flt D", "Flt Q",
                                                     "Hall states", "I2T accumulator", "InternalIncrToPositionUnit",
                                                     "InternalUserPositionToIncr", "Internal electrical angle",
                                                     "Internal Id Setpoint", "Internal Iq Setpoint",
                                                     "Internal increment per second", "Internal increment to speedunit",
                                                     "Internal position increments", "Internal velocity demand",
                                                     "Iq rms", "Iq mean", "Iq mean exp", "Linear force",
                                                     "Position actual value", "Position internal value",
                                                     "Position set point", "Power supply voltage", "Status Word",
                                                     "Speed actual value", "Speed set point", "Target torque",
                                                     "Temperature AMB", "Temperature HS", "Torque actual value NM",
                                                     "Torque actual value", "Torque demand", "Torque limit",
                                                     "Torque shaft value", "Voltage(Ah)", "Voltage(Bh)",
                                                     "Voltage(U)", "Voltage(V)", "Voltage(W)"})
            Else
                ' This shorter 9-name list is a subset of the full one, in a slightly different
                ' order (Temperature HS before Temperature AMB).
                ChanSel1.Items.AddRange(New Object() {"Iq rms",
                                                     "Position set point",
                                                     "Power supply voltage",
                                                     "Speed actual value",
                                                     "Speed set point",
                                                     "Target torque",
                                                     "Temperature HS",
                                                     "Temperature AMB",
                                                     "Torque actual value"})
                ChanSel2.Items.AddRange(New Object() {"Iq rms",
                                                     "Position set point",
                                                     "Power supply voltage",
                                                     "Speed actual value",
                                                     "Speed set point",
                                                     "Target torque",
                                                     "Temperature HS",
                                                     "Temperature AMB",
                                                     "Torque actual value"})
                ChanSel3.Items.AddRange(New Object() {"Iq rms",
                                                     "Position set point",
                                                     "Power supply voltage",
                                                     "Speed actual value",
                                                     "Speed set point",
                                                     "Target torque",
                                                     "Temperature HS",
                                                     "Temperature AMB",
                                                     "Torque actual value"})
                ChanSel4.Items.AddRange(New Object() {"Iq rms",
                                                     "Position set point",
                                                     "Power supply voltage",
                                                     "Speed actual value",
                                                     "Speed set point",
                                                     "Target torque",
                                                     "Temperature HS",
                                                     "Temperature AMB",
                                                     "Torque actual value"})
            End If
        End If

        ' TIME2 is set to the current UTC time right before the first seeTime call and the timed
        ' waits that follow.
        Form1.TIME2 = DateTime.UtcNow

        ' Styles the plot lines and renders once, so the window shows a formatted, empty plot
        ' before any channel is chosen.
        FormatLines()
        DataPlot1.Render(False, False)

        ' Becomes True when all four selectors hold a name. Together with TimePassed > 3, it is
        ' what ends the outer loop.
        Dim onetime As Boolean = False
        ' seeTime is called with True once here and with False on every wait pass below. All five
        ' loops compare Form1.TimePassed with 3 after those calls.
        Form1.seeTime(True)
        Dim Can_Copy_String As String
        Dim setachCAN As String
        Dim setachCAN1 As String
        Dim setachCAN2 As String

        Do
            ' Each CAN request is AddressCAN followed by a fixed 17-character suffix. The four
            ' suffixes differ only in the character after "84F2": 0, 1, 2 and 3 for channels 1 to
            ' 4.
            If Form1.ConnCAN = True Then
                Dim addressC As String = Form1.AddressCAN
                Can_Copy_String = addressC + "84F20200000000000"
                setachCAN = addressC + "84F21200000000000"
                setachCAN1 = addressC + "84F22200000000000"
                setachCAN2 = addressC + "84F23200000000000"

                'creazione connessione
                If Form1.CHParam(0) Is Nothing Or Form1.CHParam(0) = "" Then
                    ' Each pass resends the channel 1 request and waits; the loop exits once
                    ' selectorCH equals 1 or Form1.TimePassed exceeds 3.
                    Do
                        ' Loop Until tests after the body, so this frame is written at least once
                        ' even if TimePassed is already above 3 when the wait starts.
                        DataManagement.CANWriteLog(Can_Copy_String)
                        Form1.WaitertimeC(2)
                        Form1.seeTime(False)
                    Loop Until selectorCH = 1 Or Form1.TimePassed > 3
                Else
                    ' A stored name is selected directly. If it is in neither preset list, it is
                    ' appended first so the selector can still show it. selectorCH then gets the
                    ' channel number that this channel's wait loop would have stopped on.
                    If ChanSel1.Items.Contains(Form1.CHParam(0)) Then
                        ChanSel1.SelectedItem = Form1.CHParam(0)
                    Else
                        ChanSel1.Items.Add(Form1.CHParam(0))
                        ChanSel1.SelectedItem = Form1.CHParam(0)
                    End If
                    selectorCH = 1
                End If

                ' Channel 2 repeats channel 1's steps with setachCAN as its frame and 2 as the
                ' value that ends its wait. The channels are handled strictly in order 1 to 4, so
                ' a long wait on one channel delays the rest.
                If Form1.CHParam(1) Is Nothing Or Form1.CHParam(1) = "" Then
                    Do
                        DataManagement.CANWriteLog(setachCAN)
                        Form1.WaitertimeC(2)
                        Form1.seeTime(False)
                    Loop Until selectorCH = 2 Or Form1.TimePassed > 3
                Else
                    If ChanSel2.Items.Contains(Form1.CHParam(1)) Then
                        ChanSel2.SelectedItem = Form1.CHParam(1)
                    Else
                        ChanSel2.Items.Add(Form1.CHParam(1))
                        ChanSel2.SelectedItem = Form1.CHParam(1)
                    End If
                    selectorCH = 2
                End If

                ' Channel 3 uses setachCAN1 and stops waiting when selectorCH equals 3.
                If Form1.CHParam(2) Is Nothing Or Form1.CHParam(2) = "" Then
                    Do
                        DataManagement.CANWriteLog(setachCAN1)
                        Form1.WaitertimeC(2)
                        Form1.seeTime(False)
                    Loop Until selectorCH = 3 Or Form1.TimePassed > 3
                Else
                    If ChanSel3.Items.Contains(Form1.CHParam(2)) Then
                        ChanSel3.SelectedItem = Form1.CHParam(2)
                    Else
                        ChanSel3.Items.Add(Form1.CHParam(2))
                        ChanSel3.SelectedItem = Form1.CHParam(2)
                    End If
                    selectorCH = 3
                End If

                ' Channel 4 uses setachCAN2 and stops waiting when selectorCH equals 4.
                If Form1.CHParam(3) Is Nothing Or Form1.CHParam(3) = "" Then
                    Do
                        DataManagement.CANWriteLog(setachCAN2)
                        Form1.WaitertimeC(2)
                        Form1.seeTime(False)
                    Loop Until selectorCH = 4 Or Form1.TimePassed > 3
                Else
                    If ChanSel4.Items.Contains(Form1.CHParam(3)) Then
                        ChanSel4.SelectedItem = Form1.CHParam(3)
                    Else
                        ChanSel4.Items.Add(Form1.CHParam(3))
                        ChanSel4.SelectedItem = Form1.CHParam(3)
                    End If
                    selectorCH = 4
                End If
                ' Resets selectorCH to 0 after all four channels. If the outer loop runs again, no
                ' wait then starts out already satisfied by a value left from this pass.
                selectorCH = 0
            ElseIf Form1.ConnModbus = True Then
                ' OrElse keeps Contains from being called with Nothing. A Nothing name just sets
                ' SelectedItem to Nothing, which leaves that selector empty and keeps onetime
                ' False below. No frames are sent in the Modbus path, and selectorCH is simply
                ' stepped from 1 to 4.
                If Form1.CHParam(0) Is Nothing OrElse ChanSel1.Items.Contains(Form1.CHParam(0)) Then
                    ChanSel1.SelectedItem = Form1.CHParam(0)
                Else
                    ChanSel1.Items.Add(Form1.CHParam(0))
                    ChanSel1.SelectedItem = Form1.CHParam(0)
                End If
                selectorCH = 1
                ' Channel 2 follows the same rule as channel 1, using CHParam(1) and ChanSel2.
                If Form1.CHParam(1) Is Nothing OrElse ChanSel2.Items.Contains(Form1.CHParam(1)) Then
                    ChanSel2.SelectedItem = Form1.CHParam(1)
                Else
                    ChanSel2.Items.Add(Form1.CHParam(1))
                    ChanSel2.SelectedItem = Form1.CHParam(1)
                End If
                selectorCH = 2
                ' Channel 3 follows the same rule, using CHParam(2) and ChanSel3.
                If Form1.CHParam(2) Is Nothing OrElse ChanSel3.Items.Contains(Form1.CHParam(2)) Then
                    ChanSel3.SelectedItem = Form1.CHParam(2)
                Else
                    ChanSel3.Items.Add(Form1.CHParam(2))
                    ChanSel3.SelectedItem = Form1.CHParam(2)
                End If
                selectorCH = 3
                ' Channel 4 follows the same rule, using CHParam(3) and ChanSel4.
                If Form1.CHParam(3) Is Nothing OrElse ChanSel4.Items.Contains(Form1.CHParam(3)) Then
                    ChanSel4.SelectedItem = Form1.CHParam(3)
                Else
                    ChanSel4.Items.Add(Form1.CHParam(3))
                    ChanSel4.SelectedItem = Form1.CHParam(3)
                End If
                selectorCH = 4
                onetime = True
            End If
            ' This is recomputed on every pass, whichever branch ran, and its value decides
            ' whether the loop repeats. SelectedItem is an Object, so each <> is a late-bound
            ' comparison in which Nothing counts as equal to "". For example, if ChanSel3 has no
            ' selection, its term is False and the whole expression is False. If neither
            ' connection flag is set, the selectors never change, and the loop only ends once
            ' TimePassed exceeds 3.
            onetime = ChanSel1.SelectedItem <> "" And ChanSel2.SelectedItem <> "" And ChanSel3.SelectedItem <> "" And ChanSel4.SelectedItem <> ""
            ' Refreshes the timer before the loop test, so each outer pass sees an updated
            ' TimePassed even when no inner wait ran.
            Form1.seeTime(False)
        Loop Until onetime = True Or Form1.TimePassed > 3

        ' Set whenever the outer loop ends, whether every channel got a name or the time limit ran
        ' out. A True value therefore does not by itself mean all four selectors hold a signal.
        OscilloLoaded = True
    End Sub

End Class
