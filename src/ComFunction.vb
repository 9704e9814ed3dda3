''' <summary>
''' Transfers a drive's full parameter set between the form's parameter panes and the device over
''' whichever link Form1 reports as connected, CAN or Modbus, and asks the device to store it.
''' ReadAllParam fills the panes and Form1.ParamTableModbus, WriteAllParam sends pane values back,
''' and SaveAllParam runs the device's save handshake. Every exchange follows one polling pattern:
''' restart the timer with seeTime(True), send, wait, refresh TimePassed with seeTime(False), and
''' test an acknowledgement flag on Form1 (ReadedRA, WritedWA, SavePhaseOk, SaveM1 to SaveM7 or
''' ErrorMessage). Each flag is cleared after its step so the next poll starts from False. Failed
''' items collect in ComErrorParam and are shown in one message box at the end, while Readingwait
''' and ReadTried form a Modbus retry budget that all three routines share.
''' </summary>
Module ComFunction

    ''' <summary>
    ''' Holds the index, from 0, of the holding-register group most recently requested in the Modbus
    ''' branch of ReadAllParam. It is reset to 0 at the start of every read.
    ''' </summary>
    Public CountReadGrab As Int32 = 0
    ''' <summary>
    ''' Failure list built up by ReadAllParam and WriteAllParam as "name; " entries, some followed
    ''' by a line break. Those two routines clear it when they start, and a non-empty value at the
    ''' end triggers the error message box.
    ''' </summary>
    Public ComErrorParam As String = ""
    ''' <summary>
    ''' Extra milliseconds added to each Thread.Sleep after a Modbus request, raised by 25 on every
    ''' retry. It is module-level, so the longer delay carries into later calls: after three retries
    ''' each sleep is 150 + 75 = 225 ms.
    ''' </summary>
    Public Readingwait As Int32 = 0
    ''' <summary>
    ''' Count of Modbus retries used. Every retry branch in this module checks ReadTried &lt; 8 and
    ''' then raises it by one, and nothing here lowers it, so once it reaches 8 a timeout is final.
    ''' </summary>
    Public ReadTried As Int32 = 0
    ''' <summary>
    ''' Reads every parameter from the device into the UI. On CAN each value is requested one by
    ''' one. On Modbus whole register blocks are pulled in bulk and then sliced per object into
    ''' Form1.ParamTableModbus, and AssignIndexValue is run. Both paths end at exitSub, which
    ''' restores events, shows failures and clears the receive buffers.
    ''' </summary>
    Public Sub ReadAllParam()
        ' Stays True for the whole read. It is cleared after the exitSub label, so the exception
        ' path clears it too.
        Form1.ReadAllOn = True
        ' Coil pane events are detached from index 1 upward while values are loaded. The loop
        ' after exitSub reattaches them with the same bounds, so the two loops must stay paired.
        For cunuter As Integer = 1 To Form1.CoilParametersPanes.Length - 1
            Form1.CoilParametersPanes(cunuter).RemoveEventCoil()
        Next
        ' The bar is sized to one step per CAN object minus one. The Modbus path adds steps of 2,
        ' so the same maximum is shared by both paths.
        Form1.ProgressBarManage("start", CAN_OBJECTS.Length - 1, 1)
        Form1.ReadCoil1 = False
        Form1.ReadCoil2 = False
        Form1.ReadCoil3 = False
        ComErrorParam = ""
        CountReadGrab = 0

        If Form1.ConnCAN Then
            'RECOVERY
            Dim data03 As String = Form1.AddressCAN & "84F20200000000000"
            ' Four fixed oscilloscope-channel request frames that differ in one digit only. They
            ' are sent exactly as built.
            Dim data13 As String = Form1.AddressCAN & "84F21200000000000"
            Dim data23 As String = Form1.AddressCAN & "84F22200000000000"
            Dim data33 As String = Form1.AddressCAN & "84F23200000000000"
            ' Each poll below restarts the timer and then resends the request once per
            ' WaitertimeC(1) pass. It stops on a reply (ReadedRA), an error reply (ErrorMessage)
            ' or TimePassed reaching 3. Only a plain timeout is added to the failure list; an
            ' error reply is silently accepted.
            Form1.seeTime(True)
            Do
                CANWriteLog(data03)
                Form1.WaitertimeC(1)
                Form1.seeTime(False)
            Loop Until Form1.ReadedRA = True Or Form1.TimePassed >= 3 Or Form1.ErrorMessage = True
            If Not (Form1.ReadedRA) And Not (Form1.ErrorMessage) Then
                ComErrorParam = ComErrorParam & "Oscilloscope channel 1; " & vbNewLine
            End If
            ' Both flags are cleared so that this reply cannot satisfy the next poll's Loop Until.
            Form1.ReadedRA = False
            Form1.ErrorMessage = False
            'RECOVERY
            Form1.seeTime(True)
            Do
                CANWriteLog(data13)
                Form1.WaitertimeC(1)
                Form1.seeTime(False)
            Loop Until Form1.ReadedRA = True Or Form1.TimePassed >= 3 Or Form1.ErrorMessage = True
            If Not (Form1.ReadedRA) And Not (Form1.ErrorMessage) Then
                ComErrorParam = ComErrorParam & "Oscilloscope channel 2; " & vbNewLine
            End If
            Form1.ReadedRA = False
            Form1.ErrorMessage = False
            'RECOVERY
            Form1.seeTime(True)
            Do
                CANWriteLog(data23)
                Form1.WaitertimeC(1)
                Form1.seeTime(False)
            Loop Until Form1.ReadedRA = True Or Form1.TimePassed >= 3 Or Form1.ErrorMessage = True
            If Not (Form1.ReadedRA) And Not (Form1.ErrorMessage) Then
                ComErrorParam = ComErrorParam & "Oscilloscope channel 3; " & vbNewLine
            End If
            Form1.ReadedRA = False
            Form1.ErrorMessage = False
            'RECOVERY
            Form1.seeTime(True)
            Do
                CANWriteLog(data33)
                Form1.WaitertimeC(1)
                Form1.seeTime(False)
            Loop Until Form1.ReadedRA = True Or Form1.TimePassed >= 3 Or Form1.ErrorMessage = True
            If Not (Form1.ReadedRA) And Not (Form1.ErrorMessage) Then
                ComErrorParam = ComErrorParam & "Oscilloscope channel 4; " & vbNewLine
            End If
            Form1.ReadedRA = False
            Form1.ErrorMessage = False
            'ENABLE ENCODER FEEDBACKS
            CANWriteLog(Form1.AddressCAN & "84318100300000000")
            ' This frame is sent once with a fixed WaitertimeC(3) and no acknowledgement check,
            ' before any object is read.
            Form1.WaitertimeC(3)

            ' Each object adds one progress step, even the ones skipped below, so the bar advances
            ' once per entry in CAN_OBJECTS.
            For Each Obj In CAN_OBJECTS
                Form1.seeTime(True)
                Form1.ProgressBarManage("add", 1, 1)
                ' Coil-mode objects are left out of this loop and read by name in the three polls
                ' after it.
                If Not (Obj.mode = "Coil") Then
                    Do
                        ' Objects with index 0 jump straight to skipped0, so no request is sent
                        ' and the flags are left untouched for the next object.
                        If Obj.index = 0 Then
                            GoTo skipped0
                        End If
                        OneObjSender(Obj.name, "read", Nothing, False)
                        Form1.WaitertimeC(1)
                        Form1.seeTime(False)
                        ' The timeout and error checks run inside the body, so Exit Do leaves
                        ' before the Loop Until test, which waits on ReadedRA alone.
                        If Form1.TimePassed >= 3 Then
                            Exit Do
                        End If
                        If Form1.ErrorMessage Then
                            Exit Do
                        End If
                    Loop Until Form1.ReadedRA
                    If Not (Form1.ReadedRA) And Not (Form1.ErrorMessage) Then
                        ' Object failures are joined with "; " only, while the channel and coil
                        ' entries also add a line break.
                        ComErrorParam = ComErrorParam & Obj.name & "; "
                    End If
                    Form1.ReadedRA = False
                    Form1.ErrorMessage = False
                End If
skipped0:
            Next

            ' Three coil-mode objects are read by their names. Failures are reported as "Coil
            ' index 1" to "Coil index 3" in this order, not by name.
            Form1.seeTime(True)
            Do
                OneObjSender("Phasing in progress", "read", Nothing, False)
                Form1.WaitertimeC(1)
                Form1.seeTime(False)
            Loop Until Form1.ReadedRA = True Or Form1.TimePassed >= 3 Or Form1.ErrorMessage = True
            If Not (Form1.ReadedRA) And Not (Form1.ErrorMessage) Then
                ComErrorParam = ComErrorParam & "Coil index 1; "
            End If
            Form1.ReadedRA = False
            Form1.ErrorMessage = False
            'RECOVERY
            Form1.seeTime(True)
            Do
                OneObjSender("STO controlword", "read", Nothing, False)
                Form1.WaitertimeC(1)
                Form1.seeTime(False)

            Loop Until Form1.ReadedRA = True Or Form1.TimePassed >= 3 Or Form1.ErrorMessage = True
            If Not (Form1.ReadedRA) And Not (Form1.ErrorMessage) Then
                ComErrorParam = ComErrorParam & "Coil index 2; " & vbNewLine
            End If
            Form1.ReadedRA = False
            Form1.ErrorMessage = False
            'RECOVERY
            Form1.seeTime(True)
            Do
                OneObjSender("START", "read", Nothing, False)
                Form1.WaitertimeC(1)
                Form1.seeTime(False)
            Loop Until Form1.ReadedRA = True Or Form1.TimePassed >= 3 Or Form1.ErrorMessage = True
            If Not (Form1.ReadedRA) And Not (Form1.ErrorMessage) Then
                ComErrorParam = ComErrorParam & "Coil index 3; " & vbNewLine
            End If
            Form1.ReadedRA = False
            Form1.ErrorMessage = False

        ElseIf Form1.ConnModbus Then
            'All MODBUS data to send in order to have set of 100 parameters at one read request
            Dim data03 As String = Form1.AddressHex
            ' Modbus function 03 request for 2 registers from address 0. It is kept for the
            ' oscilloscope-channel read after the coil decoding.
            Dim byteread As Byte() = DataConvert.ModbusWriteCRCalc(data03 & "0300000002")
            ' readtosend has indices 0 to 4 (five frames) and readtosend1 has indices 0 to 1 (two
            ' frames). Each frame already carries its CRC.
            Dim readtosend(4)(), readtosend1(1)() As Byte

            ' Function 01 request for 0x5A = 90 coils from address 0. That fills 12 bytes, or 96
            ' bits, which stays under the 100-entry cap used when decoding.
            Dim byteCoil As Byte() = DataConvert.ModbusWriteCRCalc(data03 & "010000005A")

            ' Five holding-register reads of 0x64 = 100 registers each, starting at 0x0000,
            ' 0x0064, 0x00C8, 0x012C and 0x0190, that is 0, 100, 200, 300 and 400.
            readtosend(0) = DataConvert.ModbusWriteCRCalc(data03 & "0300000064") '0-100
            readtosend(1) = DataConvert.ModbusWriteCRCalc(data03 & "0300640064") '100-200
            readtosend(2) = DataConvert.ModbusWriteCRCalc(data03 & "0300C80064") '200-300
            readtosend(3) = DataConvert.ModbusWriteCRCalc(data03 & "03012C0064") '300-400
            readtosend(4) = DataConvert.ModbusWriteCRCalc(data03 & "0301900064") '400-500

            ' Two input-register reads with function 04: 100 registers from 0, then 0x50 = 80 from
            ' 100, giving 180 input registers in total.
            readtosend1(0) = DataConvert.ModbusWriteCRCalc(data03 & "0400000064")
            readtosend1(1) = DataConvert.ModbusWriteCRCalc(data03 & "0400640050")

            ' Raised for the whole bulk read. It is lowered after exitSub only when the Modbus
            ' link is active.
            Form1.LongModbusMessage = True
            Dim Countreadings = 0
            ' ReadHold, ReadCoil and ReadInput mark which request group is in flight. Exactly one
            ' of them is True during each of the three phases, holding, then input, then coil.
            Form1.ReadHold = True
            Form1.ReadCoil = False
            Form1.ReadInput = False
            ' The loop variable is not used. The frame is chosen by Countreadings, which must be
            ' raised once per pass to stay in step with the array.
            For Each i In readtosend
                Form1.ProgressBarManage("add", 2, 1)
' The retry label sits after the progress step, so a retry does not advance the bar, and before
' seeTime(True), so each retry gets a fresh timer.
repeatReading:
                Form1.seeTime(True)
                Do
                    ModbusWriteLog(readtosend(Countreadings))
                    CountReadGrab = Countreadings
                    ' A fixed pause of 150 ms plus the grown retry delay comes before the usual
                    ' wait, so slow replies have time to arrive.
                    System.Threading.Thread.Sleep(150 + Readingwait)
                    Form1.WaitertimeC(1)
                    Form1.seeTime(False)
                    ' Modbus polls give up at TimePassed 2, not 3 as on CAN.
                    If Form1.TimePassed >= 2 Then
                        Exit Do
                    End If
                    If Form1.ErrorMessage Then
                        Exit Do
                    End If
                Loop Until Form1.ReadedRA

                ' On a plain timeout with retries left, the same group is resent with 25 ms more
                ' delay. For example, the first retry sleeps 175 ms. An error reply skips the
                ' retry.
                If Not (Form1.ReadedRA) And Not (Form1.ErrorMessage) Then
                    If Not (Form1.ReadedRA) And ReadTried < 8 Then
                        Readingwait = Readingwait + 25
                        ReadTried = ReadTried + 1
                        GoTo repeatReading
                    End If
                End If
                If Not (Form1.ReadedRA) And Not (Form1.ErrorMessage) Then
                    ' Groups are numbered from 1 in the message, so Countreadings 2 is reported as
                    ' "Holding register group 3".
                    ComErrorParam = ComErrorParam & "Holding register group " & Countreadings + 1 & "; " & vbNewLine
                End If
                Form1.ReadedRA = False
                Form1.ErrorMessage = False
                Countreadings = Countreadings + 1
            Next
            ' The counter is restarted for the two input groups and the in-flight markers are
            ' switched to input.
            Countreadings = 0
            Form1.ReadHold = False
            Form1.ReadCoil = False
            Form1.ReadInput = True
            '
            For Each i In readtosend1
                Form1.ProgressBarManage("add", 2, 1)
repeatReading10:
                Form1.seeTime(True)
                Do
                    ' Indexed by Countreadings, 0 then 1, exactly as in the holding loop.
                    ModbusWriteLog(readtosend1(Countreadings))
                    System.Threading.Thread.Sleep(150 + Readingwait)
                    Form1.WaitertimeC(1)
                    Form1.seeTime(False)
                    If Form1.TimePassed >= 2 Then
                        Exit Do
                    End If
                    If Form1.ErrorMessage Then
                        Exit Do
                    End If
                Loop Until Form1.ReadedRA
                If Not (Form1.ReadedRA) And Not (Form1.ErrorMessage) Then
                    If Not (Form1.ReadedRA) And ReadTried < 8 Then
                        Readingwait = Readingwait + 25
                        ReadTried = ReadTried + 1
                        GoTo repeatReading10
                    End If
                End If
                If Not (Form1.ReadedRA) And Not (Form1.ErrorMessage) Then
                    ComErrorParam = ComErrorParam & "Input register group " & Countreadings + 1 & "; " & vbNewLine
                End If
                Form1.ReadedRA = False
                Form1.ErrorMessage = False
                Countreadings = Countreadings + 1
            Next
            Form1.ReadHold = False
            ' Switches to the coil phase. The timer is started once, before the retry label.
            Form1.ReadCoil = True
            Form1.ReadInput = False
            Form1.seeTime(True)
repeatReading11:
            ' Here the label comes before the progress step and after seeTime(True), so each retry
            ' adds 2 to the bar and keeps the first attempt's timer.
            Form1.ProgressBarManage("add", 2, 1)
            Do
                ModbusWriteLog(byteCoil)
                ' The coil read uses a shorter 40 ms base pause than the register reads.
                System.Threading.Thread.Sleep(40 + Readingwait)
                Form1.WaitertimeC(1)
                Form1.seeTime(False)
                If Form1.TimePassed >= 2 Then
                    Exit Do
                End If
                If Form1.ErrorMessage Then
                    Exit Do
                End If
            Loop Until Form1.ReadedRA
            If Not (Form1.ReadedRA) And Not (Form1.ErrorMessage) Then
                If Not (Form1.ReadedRA) And ReadTried < 8 Then
                    Readingwait = Readingwait + 25
                    ReadTried = ReadTried + 1
                    GoTo repeatReading11
                End If
            End If
            If Not (Form1.ReadedRA) And Not (Form1.ErrorMessage) Then
                ComErrorParam = ComErrorParam & "Coil register group; " & vbNewLine
            End If
            Form1.ErrorMessage = False
            Form1.ReadedRA = False
            Form1.ReadCoil = False
            '
            Dim ParamModbusHoldFullByte(500, 2) As String
            ' Per register: column 0 holds the full 4-hex-digit word, column 1 its high byte
            ' (characters 1 to 2) and column 2 its low byte (characters 3 to 4). Rows run 0 to
            ' 500.
            Dim ParamModbusInputFullByte(500, 2) As String
            Dim ParamCoilByte(100) As String
            Dim valueConc As Integer = 1

            ' Slices registers 0 to 456 from both receive strings at 4 hex characters each.
            ' valueConc is the 1-based Mid position, so register n starts at character 4n + 1, for
            ' example register 2 at characters 9 to 12. Past the end of the shorter input string,
            ' Mid yields "" for the remaining rows.
            For Mhold = 0 To 456
                ParamModbusHoldFullByte(Mhold, 0) = Mid(Form1.ParamModbusHold, valueConc, 4)
                ParamModbusHoldFullByte(Mhold, 1) = Mid(ParamModbusHoldFullByte(Mhold, 0), 1, 2)
                ParamModbusHoldFullByte(Mhold, 2) = Mid(ParamModbusHoldFullByte(Mhold, 0), 3, 2)

                ParamModbusInputFullByte(Mhold, 0) = Mid(Form1.ParamModbusInput, valueConc, 4)
                ParamModbusInputFullByte(Mhold, 1) = Mid(ParamModbusInputFullByte(Mhold, 0), 1, 2)
                ParamModbusInputFullByte(Mhold, 2) = Mid(ParamModbusInputFullByte(Mhold, 0), 3, 2)

                valueConc = valueConc + 4
            Next
            Form1.ProgressBarManage("add", 2, 1)
            Dim DecodeBinary = ""
            Dim ParamcoilByte_ = ""
            Dim coilByteConv = 0
            Try
                ' Each pair of hex characters in the coil reply is one byte, parsed as base 16 and
                ' rendered in base 2. A non-hex character, or an odd length that indexes past the
                ' end, raises an exception handled by the Catch.
                For Ccoil = 0 To Form1.ParamModbusCoil.Length - 1 Step 2
                    DecodeBinary = Convert.ToString(Convert.ToInt32(Form1.ParamModbusCoil(Ccoil) & Form1.ParamModbusCoil(Ccoil + 1), 16), 2)
                    ' Left-pads to 8 binary digits. One byte never has more than 8 digits, so the
                    ' loop always ends.
                    While DecodeBinary.Length <> 8
                        If DecodeBinary.Length < 8 Then
                            DecodeBinary = "0" & DecodeBinary
                        End If
                    End While
                    ParamcoilByte_ = DecodeBinary

                    ' Bits are taken right to left, least significant first, matching coil order
                    ' within the byte. For example "05" gives "00000101", which appends
                    ' 1,0,1,0,0,0,0,0.
                    For CCoilDecode = ParamcoilByte_.Length To 1 Step -1
                        ParamCoilByte(coilByteConv) = Mid(ParamcoilByte_, CCoilDecode, 1)
                        coilByteConv = coilByteConv + 1
                        ' Stops filling once 100 coil entries have been stored.
                        If CCoilDecode = 0 Or coilByteConv >= 100 Then
                            Exit For
                        End If
                    Next
                Next

                ' The flag is raised before the channel read, and the poll ends once it reads
                ' False or TimePassed reaches 2. If it is still True afterwards, the channels
                ' count as failed.
                Oscilloscope.MbChSelectionON = True
                Form1.seeTime(True)
                Do
                    ModbusWriteLog(byteread)
                    System.Threading.Thread.Sleep(150 + Readingwait)
                    Form1.WaitertimeC(1)
                    Form1.seeTime(False)
                    If Form1.TimePassed >= 2 Then
                        Exit Do
                    End If
                    If Oscilloscope.MbChSelectionON = False Then
                        Exit Do
                    End If
                Loop Until Oscilloscope.MbChSelectionON = False
                If Oscilloscope.MbChSelectionON Then
                    ComErrorParam = ComErrorParam & "Oscilloscope channels; " & vbNewLine
                End If
                Form1.ProgressBarManage("add", 2, 1)
            Catch coilerr As Exception
                ' Any exception in the block jumps to exitSub. That skips the per-object mapping,
                ' Viewer and ReadDone, but cleanup and the error message still run.
                GoTo exitSub
            End Try
            Dim parameterObtained As String
            ' Each object's value is copied as a hex string into row Obj.position of
            ' ParamTableModbus, column 1, with its control name in column 0. modbusaddr is
            ' 1-based, so it is used as modbusaddr - 1 into the sliced arrays.
            For Each Obj In CAN_OBJECTS
                parameterObtained = ""
                If Obj.register = "Hold" Then
                    ' Types above 3 join two consecutive registers, unless bitHL is "H", which
                    ' takes only the first. For example, modbusaddr 10 joins rows 9 and 10 into 8
                    ' hex digits.
                    If Obj.type > 3 Then
                        If Obj.bitHL = "H" Then
                            parameterObtained = ParamModbusHoldFullByte(Obj.modbusaddr - 1, 0)
                        Else
                            parameterObtained = ParamModbusHoldFullByte(Obj.modbusaddr - 1, 0) + ParamModbusHoldFullByte(Obj.modbusaddr, 0)
                        End If
                    ElseIf Obj.type <= 3 Then
                        ' Types up to 3 take the whole word for "N", the high byte for "H" or the
                        ' low byte for "L". Any other bitHL leaves the value "".
                        If Obj.bitHL = "N" Then
                            parameterObtained = ParamModbusHoldFullByte(Obj.modbusaddr - 1, 0)
                        ElseIf Obj.bitHL = "H" Then
                            parameterObtained = ParamModbusHoldFullByte(Obj.modbusaddr - 1, 1)
                        ElseIf Obj.bitHL = "L" Then
                            parameterObtained = ParamModbusHoldFullByte(Obj.modbusaddr - 1, 2)
                        End If
                    End If
                ElseIf Obj.register = "Input" Then
                    If Obj.type > 3 Then
                        If Obj.bitHL = "H" Then
                            parameterObtained = ParamModbusInputFullByte(Obj.modbusaddr - 1, 0)
                        Else
                            parameterObtained = ParamModbusInputFullByte(Obj.modbusaddr - 1, 0) + ParamModbusInputFullByte(Obj.modbusaddr, 0)
                        End If
                    ElseIf Obj.type <= 3 Then
                        If Obj.bitHL = "N" Then
                            parameterObtained = ParamModbusInputFullByte(Obj.modbusaddr - 1, 0)
                        ElseIf Obj.bitHL = "H" Then
                            parameterObtained = ParamModbusInputFullByte(Obj.modbusaddr - 1, 1)
                        ElseIf Obj.bitHL = "L" Then
                            parameterObtained = ParamModbusInputFullByte(Obj.modbusaddr - 1, 2)
                        End If
                    End If
                ElseIf Obj.register = "Coil" Then
                    ' A coil gives "0" or "1" taken from the decoded bit list at modbusaddr - 1.
                    parameterObtained = ParamCoilByte(Obj.modbusaddr - 1)
                End If
                Form1.ParamTableModbus(Obj.position, 1) = parameterObtained

                Form1.ParamTableModbus(Obj.position, 0) = Obj.control
            Next
            Form1.ProgressBarManage("add", 2, 1)
            ' Rows 0 to 800 are appended to Viewer, control name and value on separate lines, so
            ' ParamTableModbus must have at least 801 rows. The text is added to what Viewer
            ' already holds.
            For conv As Integer = 0 To 800
                Form1.Viewer = Form1.Viewer & Form1.ParamTableModbus(conv, 0) & vbNewLine & Form1.ParamTableModbus(conv, 1) & vbNewLine
            Next
            ' Combo pane events are detached while AssignIndexValue runs and reattached right
            ' after, using matching bounds from index 1.
            For cunuter As Integer = 1 To Form1.ComboParametersPanes.Length - 1
                Form1.ComboParametersPanes(cunuter).RemoveEventCombo()
            Next
            AssignIndexValue()
            For cunuter As Integer = 1 To Form1.ComboParametersPanes.Length - 1
                Form1.ComboParametersPanes(cunuter).NewEventCombo()
            Next
        End If
        ' Reached only by normal completion of either branch. The coil-decoding exception jumps
        ' past it to exitSub.
        Form1.ReadDone = True
exitSub:
        ' Cleanup that runs on both the normal path and the exception path.
        If Form1.ConnModbus Then
            Form1.LongModbusMessage = False
        End If
        If ComErrorParam <> "" Then
            ' LCase lowercases the whole failure list before it is shown.
            MsgBox("Error on reading the parameters below:" & vbNewLine & vbNewLine & LCase(ComErrorParam), MsgBoxStyle.Critical, "")
        End If
        Form1.ProgressBarManage("end", 1, 1)
        Form1.ReadAllOn = False
        For cunuter As Integer = 1 To Form1.CoilParametersPanes.Length - 1
            Form1.CoilParametersPanes(cunuter).AddEventCoil()
        Next
        ' The three receive buffers are emptied after every read, so their content is only
        ' available inside this routine.
        Form1.ParamModbusCoil = ""
        Form1.ParamModbusHold = ""
        Form1.ParamModbusInput = ""
        Form1.ReadCoil1 = False
        Form1.ReadCoil2 = False
        Form1.ReadCoil3 = False
    End Sub

    ''' <summary>
    ''' Sends every writable pane value to the device. On CAN each object is written and read back,
    ''' then the oscilloscope channels are set. On Modbus the holding registers go out in 24 block
    ''' writes, the channels in one write and each coil singly. Failures collect in ComErrorParam
    ''' and are reported at the end.
    ''' </summary>
    Public Sub WriteAllParam()
        Form1.WriteAllOn = True
        ' These three flags let the coil objects with index 2018, 2019 and 201B be written only
        ' once per call. countWritten starts as False <> False, which is False, and is used in the
        ' Modbus branch to pair byte-sized values.
        Dim countWrittenstart As Boolean = False
        Dim countWrittenstop As Boolean = False
        Dim countWrittenC3 As Boolean = False
        Dim countWritten As Boolean = countWrittenstart <> countWrittenstop
        ' Set if at least one of the four CAN channel writes is acknowledged.
        Dim Oscillochanritten As Boolean = False

        ComErrorParam = ""
        Form1.ProgressBarManage("start", CAN_OBJECTS.Length - 1, 1)
        If Form1.ConnCAN Then
            For Each Obj In CAN_OBJECTS
                ' Input-register objects and the Custompositionactualvalue control are never
                ' written; the empty Then branch skips them.
                If Obj.register = "Input" Or Obj.control = "Custompositionactualvalue" Then
                Else
                    If Obj.mode = "Norm" Then
                        ' These two named Norm objects are skipped as well.
                        If Obj.name = "Digital Input Bytes" Or Obj.name = "Modbus fail threshold time" Then

                        Else
                            Form1.ProgressBarManage("add", 1, 1)
                            Form1.seeTime(True)

                            ' SearchObj gives a first candidate, which is replaced by the textbox
                            ' pane whose Name equals Obj.control if there is one. Otherwise the
                            ' SearchObj result is used.
                            Dim ItemReturn As TextboxParameter = Form1.SearchObj(Obj.name, Nothing)

                            For Cnum As Integer = 1 To Form1.TextboxParametersPanes.Length - 1
                                If Obj.control = Form1.TextboxParametersPanes(Cnum).Name Then
                                    ItemReturn = Form1.TextboxParametersPanes(Cnum)
                                    Exit For
                                End If
                            Next

                            Dim SettedValueStorage As String = ItemReturn.GetValue
                            ' MemoIndex is the Hex text of the index followed by the subindex as
                            ' two hex digits. For example, index &H6040 with subindex 0 gives
                            ' "604000". MemoValue is overwritten with the raw text on every pass
                            ' of the loop.
                            Form1.MemoValue = DecimalToHexMessage(SettedValueStorage, Obj.type, False)
                            Dim indexObatined As String = Hex(Obj.index)
                            Form1.MemoIndex = String.Format("{0:X4}{1:X2}", indexObatined, Obj.subindex)
                            ' Write, wait, then read back. The loop repeats until WritedWA is set
                            ' or TimePassed reaches 5. An error reply at either step jumps to the
                            ' next object without adding it to the failure list.
                            Do
                                Form1.MemoValue = SettedValueStorage
                                OneObjSender(Obj.name, "write", SettedValueStorage, False)
                                Form1.WaitertimeC(3)

                                If Form1.ErrorMessage Then
                                    Form1.ErrorMessage = False
                                    GoTo startagain
                                End If

                                ' These four target controls are only written, never read back:
                                ' they count as confirmed straight after the write.
                                If Obj.control = "TargetVel" Or Obj.control = "TargetTorque" Or Obj.control = "TargetPosition" Or Obj.control = "Vrefsetpoint" Then
                                    Form1.WritedWA = True
                                    Exit Do
                                End If

                                OneObjSender(Obj.name, "read", Nothing, False)

                                Form1.WaitertimeC(3)
                                Form1.seeTime(False)
                                If Form1.ErrorMessage Then
                                    Form1.ErrorMessage = False
                                    GoTo startagain
                                End If
                            Loop Until Form1.WritedWA = True Or Form1.TimePassed >= 5
                            If Not (Form1.WritedWA) Then
                                ComErrorParam = ComErrorParam & Obj.name & "; " & vbNewLine
                            End If
                            Form1.WritedWA = False
                        End If
                    ElseIf Obj.mode = "Coil" Then
                        ' Only the first object with each of these three indices is written. Later
                        ' ones jump to startagain before any progress step or send.
                        If Hex(Obj.index) = "2018" Then
                            If countWrittenstart = True Then
                                GoTo startagain
                            End If
                            ' ReadDone is raised before the first 2018 write and lowered after
                            ' every coil write further down.
                            Form1.ReadDone = True
                            countWrittenstart = True

                        ElseIf Hex(Obj.index) = "2019" Then

                            If countWrittenstop = True Then
                                GoTo startagain
                            End If
                            countWrittenstop = True
                        ElseIf Hex(Obj.index) = "201B" Then
                            If countWrittenC3 = True Then
                                GoTo startagain
                            End If
                            countWrittenC3 = True
                        End If
                        Form1.ProgressBarManage("add", 1, 1)

                        Dim ItemReturn As CoilParameter = Form1.SearchObj(Obj.name, Nothing)

                        For Cnu As Integer = 1 To Form1.CoilParametersPanes.Length - 1
                            If Obj.control = Form1.CoilParametersPanes(Cnu).Name Then
                                ItemReturn = Form1.CoilParametersPanes(Cnu)
                                Exit For
                            End If
                        Next
                        Dim SettedValueStorage As String = ItemReturn.GetValue

                        Form1.seeTime(True)
                        Do
                            OneObjSender(Obj.name, "write", SettedValueStorage, False)
                            Form1.WaitertimeC(3)
                            Form1.seeTime(False)
                            If Form1.ErrorMessage Then
                                Form1.ErrorMessage = False
                                GoTo startagain
                            End If
                            OneObjSender(Obj.name, "read", Nothing, False)
                            Form1.WaitertimeC(3)
                            Form1.seeTime(False)
                            If Form1.ErrorMessage Then
                                Form1.ErrorMessage = False
                                GoTo startagain
                            End If
                        Loop Until Form1.WritedWA = True Or Form1.TimePassed >= 5
                        If Not (Form1.WritedWA) Then
                            ComErrorParam = ComErrorParam & Obj.name & "; " & vbNewLine
                        End If
                        Form1.WritedWA = False
                        Form1.ReadDone = False


                    ElseIf Obj.mode = "Combo" Then
                        Form1.ProgressBarManage("add", 1, 1)

                        Dim ItemReturnCombo As ComboParameter = Form1.SearchObj(Obj.name, Nothing)
                        For Cnumb As Integer = 1 To Form1.ComboParametersPanes.Length - 1
                            If Obj.control = Form1.ComboParametersPanes(Cnumb).Name Then
                                ItemReturnCombo = Form1.ComboParametersPanes(Cnumb)
                                Exit For
                            End If
                        Next
                        ' Combos send SendComboValue rather than GetValue, with the same
                        ' write-and-read-back loop as textboxes.
                        Dim SettedValueStorageCombo As String = ItemReturnCombo.SendComboValue
                        Form1.seeTime(True)
                        Do

                            OneObjSender(Obj.name, "write", SettedValueStorageCombo, False)


                            Form1.WaitertimeC(3)
                            If Form1.ErrorMessage Then
                                Form1.ErrorMessage = False
                                GoTo startagain
                            End If
                            OneObjSender(Obj.name, "read", Nothing, False)
                            Form1.WaitertimeC(3)
                            Form1.seeTime(False)
                            If Form1.ErrorMessage Then
                                Form1.ErrorMessage = False
                                GoTo startagain
                            End If
                        Loop Until Form1.WritedWA = True Or Form1.TimePassed >= 5
                        If Not (Form1.WritedWA) Then
                            ComErrorParam = ComErrorParam & Obj.name & "; " & vbNewLine
                        End If
                        Form1.WritedWA = False
                    End If
                End If
startagain:
            Next

            Dim ParamCH1 As String
            Dim ParamCH2 As String
            Dim ParamCH3 As String
            Dim ParamCH4 As String

            ' An empty or Nothing channel setting gives "00000000", which is sent as it is. A set
            ' channel gets a fixed frame prefix plus its selector value, taken from
            ' SetOscilloscopeValue and converted by DecimalToHexMessage with type 1.
            If Form1.CHParam(0) = Nothing Or Form1.CHParam(0) = "" Then
                ParamCH1 = "00000000"
            Else
                Dim data0CH1 As String = Form1.AddressCAN & "82F202000"
                Dim SettedValueStorage As String = Oscilloscope.SetOscilloscopeValue("read", Form1.CHParam(0), 0)
                ParamCH1 = data0CH1 & DecimalToHexMessage(SettedValueStorage, 1, True)
            End If

            If Form1.CHParam(1) = Nothing Or Form1.CHParam(1) = "" Then
                ParamCH2 = "00000000"
            Else
                Dim data1CH2 As String = Form1.AddressCAN & "82F212000"
                Dim SettedValueStorage As String = Oscilloscope.SetOscilloscopeValue("read", Form1.CHParam(1), 0)
                ParamCH2 = data1CH2 & DecimalToHexMessage(SettedValueStorage, 1, True)
            End If

            If Form1.CHParam(2) = Nothing Or Form1.CHParam(2) = "" Then
                ParamCH3 = "00000000"
            Else
                Dim data2CH3 As String = Form1.AddressCAN & "82F222000"
                Dim SettedValueStorage As String = Oscilloscope.SetOscilloscopeValue("read", Form1.CHParam(2), 0)
                ParamCH3 = data2CH3 & DecimalToHexMessage(SettedValueStorage, 1, True)
            End If

            If Form1.CHParam(3) = Nothing Or Form1.CHParam(3) = "" Then
                ParamCH4 = "00000000"
            Else
                Dim data3CH4 As String = Form1.AddressCAN & "82F232000"
                Dim SettedValueStorage As String = Oscilloscope.SetOscilloscopeValue("read", Form1.CHParam(3), 0)
                ParamCH4 = data3CH4 & DecimalToHexMessage(SettedValueStorage, 1, True)
            End If
            'RECOVERY
            CANWriteLog(ParamCH1)
            ' Each channel frame is sent once with no retry. Any single acknowledgement marks the
            ' channels as written, and only when none of the four is confirmed is "Oscilloscope
            ' channels" listed. WritedWA after channel 4 is cleared at the end of the routine.
            Form1.WaitertimeC(3)
            If Form1.WritedWA = True Then
                Oscillochanritten = True
            End If
            Form1.WritedWA = False
            'RECOVERY
            CANWriteLog(ParamCH2)
            Form1.WaitertimeC(3)
            If Form1.WritedWA = True Then
                Oscillochanritten = True
            End If
            Form1.WritedWA = False
            'RECOVERY
            CANWriteLog(ParamCH3)
            Form1.WaitertimeC(3)
            If Form1.WritedWA = True Then
                Oscillochanritten = True
            End If
            Form1.WritedWA = False
            'RECOVERY
            CANWriteLog(ParamCH4)
            Form1.WaitertimeC(3)
            If Form1.WritedWA = True Then
                Oscillochanritten = True
            End If
            If Not (Oscillochanritten) Then
                ComErrorParam = ComErrorParam & "Oscilloscope channels; " & vbNewLine
            End If

        ElseIf Form1.ConnModbus Then
            ' Start (inclusive) and end (exclusive) modbusaddr of each of the 24 blocks written as
            ' one request, paired by position. Block 0 covers addresses 4 to 18.
            Dim holdreg03 As Integer() = {4, 24, 34, 60, 65, 74, 105, 156, 161, 173, 182, 199, 227, 249, 254, 266, 270, 303, 306, 314, 442, 446, 448, 456}
            Dim holdreg01 As Integer() = {19, 29, 47, 64, 70, 100, 112, 159, 164, 180, 196, 222, 229, 254, 260, 269, 302, 305, 308, 354, 445, 447, 449, 457}

            ' The bars use a maximum of 64 during the Modbus write and are set back to 250 when it
            ' ends.
            Form1.ProgressBar1.Maximum = 64
            Form1.ProgressBar2.Maximum = 64
            Form1.ProgressBar3.Maximum = 64

            Dim fullparam As String = ""
            Dim data3, data6, data10, data11, data12, data13, bit2Hex As String
            Dim data8, data9 As String, countersend As Integer
            For countread = 0 To 23
                data8 = ""
                data9 = ""
                data10 = ""
                bit2Hex = ""
                countersend = 0
                ' Byte-pairing state is reset per block, so a half-filled pair never crosses into
                ' the next block.
                countWritten = False
                Form1.ProgressBarManage("add", 1, 1)

                For Each Obj In CAN_OBJECTS
                    If Obj.register = "Hold" Then
                        ' A block takes the Hold objects with start <= modbusaddr < end, in
                        ' CAN_OBJECTS order. That order decides the byte order in data9.
                        If holdreg03(countread) <= Obj.modbusaddr And holdreg01(countread) > Obj.modbusaddr Then
                            ' The set point selector sends only characters 3 to 4 of its converted
                            ' value, with "00" as the high byte, as one register.
                            If Obj.control = "Setpointselectorbox" Then
                                data8 = GetfromControl(Obj.name, Obj.mode)
                                data10 = DecimalToHexMessage(data8, Obj.type, True)
                                data9 = data9 & "00" & Mid(data10, 3, 2)
                            ElseIf Obj.control = "PIDtuningtypeselector" Or Obj.control = "CANbitrate" Or Obj.control = "ModesofOperation1" Or Obj.control = "TDICWMode" Or Obj.control = "EncFeedbackMode" Then
                                data8 = GetfromControl(Obj.name, Obj.mode)
                                data9 = data9 & DecimalToHexMessage(data8, Obj.type, True)
                            ElseIf Obj.bithl = "H" Then
                                data8 = GetfromControl(Obj.name, Obj.mode)
                                data10 = DecimalToHexMessage(data8, Obj.type, True)
                                If Not (countWritten) Then
                                    bit2Hex = Mid(data10, 3, 2)
                                    countWritten = True
                                    GoTo SkipThis
                                End If
                                data9 = data9 & Mid(data10, 3, 2) & bit2Hex
                                countWritten = False
                            ElseIf Obj.bithl = "L" Then
                                data8 = GetfromControl(Obj.name, Obj.mode)
                                data10 = DecimalToHexMessage(data8, Obj.type, True)
                                If Not (countWritten) Then
                                    bit2Hex = Mid(data10, 3, 2)
                                    countWritten = True
                                    GoTo SkipThis
                                End If
                                data9 = data9 & bit2Hex & Mid(data10, 3, 2)
                                countWritten = False
                            Else
                                data8 = GetfromControl(Obj.name, Obj.mode)
                                data9 = data9 & DecimalToHexMessage(data8, Obj.type, True)
                            End If
                            If Obj.Type <= 3 Then
                                countersend = countersend + 2
                            ElseIf Obj.Type > 3 Then
                                countersend = countersend + 4
                            End If
                        End If
                    End If
SkipThis:
                Next
                data3 = Form1.AddressHex
                data6 = "10"
                ' Write-multiple frame: address, function 10, start address (block start minus 1)
                ' in 4 hex digits, register count (data9 length / 4), byte count (twice that in 2
                ' hex digits), then data. For example, block 0 with 24 data characters gives
                ' "0003", "0006", "0C".
                data11 = String.Format("{0:X4}", holdreg03(countread) - 1)
                data12 = String.Format("{0:X4}", CInt(data9.Length / 4))
                data13 = String.Format("{0:X2}", CInt(CInt(data9.Length / 4) * 2))
                fullparam = data3 & data6 & data11 & data12 & data13 & data9
                ' MemoIndex carries the block's start address while the block is sent.
                Form1.MemoIndex = data11
                ' The outer loop resends the whole block after a timeout while ReadTried < 8,
                ' adding 25 ms each time. It leaves on acknowledgement or once the budget is
                ' spent.
                Do
                    Form1.seeTime(True)
                    Do
                        ModbusWriteLog(DataConvert.ModbusWriteCRCalc(fullparam))
                        System.Threading.Thread.Sleep(150 + Readingwait)
                        Form1.WaitertimeC(3)
                        Form1.seeTime(False)
                        ' The timeout here is TimePassed > 3, a strict comparison.
                        If Form1.TimePassed > 3 Then
                            Exit Do
                        End If
                    Loop Until Form1.WritedWA = True
                    If Not (Form1.WritedWA) And ReadTried < 8 Then
                        Readingwait = Readingwait + 25
                        ReadTried = ReadTried + 1
                    Else
                        Exit Do
                    End If
                Loop
                If Not (Form1.WritedWA) Then
                    ComErrorParam = ComErrorParam & "Holding parameters part " & countread + 1 & "; " & vbNewLine
                End If
                Form1.WritedWA = False
                fullparam = ""
            Next
            Dim valuech1 As String
            Dim data0, data1, data2 As String

            ' The channel write is function 10 at start address "0000"; "000204" is a count of 2
            ' registers and 4 data bytes.
            Dim data03CH1 As String = Form1.AddressHex
            data0 = "10"
            data1 = "0000"
            data2 = "000204"

            Dim valuech2 As String
            Dim valuech3 As String
            Dim valuech4 As String
            Dim valuechAll As String
            Do
                ' Both branches do the same thing: take Hex of the channel's selector value and
                ' left-pad it to 2 digits.
                If Form1.CHParam(0) = Nothing Or Form1.CHParam(0) = "" Then
                    valuech1 = Hex(Oscilloscope.SetOscilloscopeValue("read", Form1.CHParam(0), 0))
                    If valuech1.Length = 1 Then
                        valuech1 = "0" & valuech1
                    ElseIf valuech1 = Nothing Or valuech1 = "" Then
                        valuech1 = "00"
                    End If
                Else
                    valuech1 = Hex(Oscilloscope.SetOscilloscopeValue("read", Form1.CHParam(0), 0))
                    If valuech1.Length = 1 Then
                        valuech1 = "0" & valuech1
                    ElseIf valuech1 = Nothing Or valuech1 = "" Then
                        valuech1 = "00"
                    End If
                End If
                If Form1.CHParam(1) = Nothing Or Form1.CHParam(1) = "" Then
                    valuech2 = Hex(Oscilloscope.SetOscilloscopeValue("read", Form1.CHParam(1), 0))
                    If valuech2.Length = 1 Then
                        valuech2 = "0" & valuech2
                    ElseIf valuech2 = Nothing Or valuech2 = "" Then
                        valuech2 = "00"
                    End If
                Else
                    valuech2 = Hex(Oscilloscope.SetOscilloscopeValue("read", Form1.CHParam(1), 0))
                    If valuech2.Length = 1 Then
                        valuech2 = "0" & valuech2
                    ElseIf valuech2 = Nothing Or valuech2 = "" Then
                        valuech2 = "00"
                    End If
                End If
                If Form1.CHParam(2) = Nothing Or Form1.CHParam(2) = "" Then
                    valuech3 = Hex(Oscilloscope.SetOscilloscopeValue("read", Form1.CHParam(2), 0))
                    If valuech3.Length = 1 Then
                        valuech3 = "0" & valuech3
                    ElseIf valuech3 = Nothing Or valuech3 = "" Then
                        valuech3 = "00"
                    End If
                Else
                    valuech3 = Hex(Oscilloscope.SetOscilloscopeValue("read", Form1.CHParam(2), 0))
                    If valuech3.Length = 1 Then
                        valuech3 = "0" & valuech3
                    ElseIf valuech3 = Nothing Or valuech3 = "" Then
                        valuech3 = "00"
                    End If
                End If
                If Form1.CHParam(3) = Nothing Or Form1.CHParam(3) = "" Then
                    valuech4 = Hex(Oscilloscope.SetOscilloscopeValue("read", Form1.CHParam(3), 0))
                    If valuech4.Length = 1 Then
                        valuech4 = "0" & valuech4
                    ElseIf valuech4 = Nothing Or valuech4 = "" Then
                        valuech4 = "00"
                    End If
                Else

                    valuech4 = Hex(Oscilloscope.SetOscilloscopeValue("read", Form1.CHParam(3), 0))
                    If valuech4.Length = 1 Then
                        valuech4 = "0" & valuech4
                    ElseIf valuech4 = Nothing Or valuech4 = "" Then
                        valuech4 = "00"
                    End If
                End If
                ' Register 0 holds channel 2 as its high byte and channel 1 as its low byte, and
                ' register 1 holds channels 4 and 3. For example, selectors 1, 2, 3, 4 give
                ' "02010403".
                valuechAll = valuech2 & valuech1 & valuech4 & valuech3
                Form1.MemoIndex = data1
                fullparam = data03CH1 & data0 & data1 & data2 & valuechAll
                Form1.seeTime(True)
                Do
                    ModbusWriteLog(DataConvert.ModbusWriteCRCalc(fullparam))
                    System.Threading.Thread.Sleep(150 + Readingwait)
                    Form1.WaitertimeC(3)
                    Form1.seeTime(False)
                    If Form1.TimePassed > 3 Then
                        Exit Do
                    End If
                Loop Until Form1.WritedWA = True
                ' On timeout with budget left, the values are rebuilt and the frame resent with 25
                ' ms more delay.
                If Not (Form1.WritedWA) And ReadTried < 8 Then
                    Readingwait = Readingwait + 25
                    ReadTried = ReadTried + 1
                Else
                    Exit Do
                End If
            Loop


            If Not (Form1.WritedWA) Then
                ComErrorParam = ComErrorParam & "Oscilloscope channels; " & vbNewLine
            End If
            Form1.WritedWA = False

            ' 05
            Dim bitobj, data04, data05, data32, data33, data34, Lastbyte As String
            ' Single-coil writes use function 05, with "FF00" for on and "0000" for off, addressed
            ' per object.
            data32 = Form1.AddressHex

            data33 = "05"
            data34 = ""
            data04 = "FF00"
            data05 = "0000"
            Lastbyte = ""

            ' bitobj is indexed by counterWritten, which advances only for coil objects. Entry n
            ' therefore belongs to the nth coil object in CAN_OBJECTS order.
            bitobj = CallCoilValue("", "")
            Dim counterWritten As Int32 = 0
            For Each Obj In CAN_OBJECTS
                Do
                    Form1.seeTime(True)

                    ' Non-coil objects leave at once through nextobj, without a progress step and
                    ' without advancing counterWritten.
                    If Not (Obj.register = "Coil") Then
                        GoTo nextobj
                    End If
                    Form1.ProgressBarManage("add", 1, 1)
                    Do
                        Lastbyte = data32 & data33
                        ' Coil address modbusaddr - 1 as 4 hex digits; for example, modbusaddr 33
                        ' gives "0020".
                        data34 = String.Format("{0:X4}", Obj.modbusaddr - 1)
                        Form1.MemoIndex = data34
                        Lastbyte = Lastbyte & data34
                        If bitobj(counterWritten) = "1" Then
                            Lastbyte = Lastbyte & data04
                        ElseIf bitobj(counterWritten) = "0" Then
                            Lastbyte = Lastbyte & data05
                        End If

                        ModbusWriteLog(DataConvert.ModbusWriteCRCalc(Lastbyte))
                        System.Threading.Thread.Sleep(150 + Readingwait)
                        Form1.WaitertimeC(2)
                        Form1.seeTime(False)
                        If Form1.TimePassed > 3 Then
                            Exit Do
                        End If
                    Loop Until Form1.WritedWA = True
                    ' A timed-out coil is retried with 25 ms more delay while ReadTried < 8, and
                    ' each retry also calls the progress "end" step.
                    If Not (Form1.WritedWA) And ReadTried < 8 Then
                        Readingwait = Readingwait + 25
                        ReadTried = ReadTried + 1
                        Form1.ProgressBarManage("end", 1, 1)
                    Else
                        Exit Do
                    End If
                Loop
                If Not (Form1.WritedWA) Then


                    ComErrorParam = ComErrorParam & Obj.name & "; " & vbNewLine
                End If
                counterWritten = counterWritten + 1
nextobj:
            Next
            Form1.ProgressBarManage("end", 1, 1)
            ' Puts the maxima back to 250 after the 64 used for the Modbus write.
            Form1.ProgressBar1.Maximum = 100 * 2.5 'Impostare in base al numero effettivo di parametri
            Form1.ProgressBar2.Maximum = 100 * 2.5
            Form1.ProgressBar3.Maximum = 100 * 2.5

        End If

        If ComErrorParam <> "" Then
            If Form1.ConnCAN Then
                ' Both links show the same message, lowercased like the read report.
                MsgBox("Error on writing the parameters below:" & vbNewLine & vbNewLine & LCase(ComErrorParam), MsgBoxStyle.Critical, "")
            ElseIf Form1.ConnModbus Then
                MsgBox("Error on writing the parameters below:" & vbNewLine & vbNewLine & LCase(ComErrorParam), MsgBoxStyle.Critical, "")
            End If
        End If
        ' The final cleanup also clears the acknowledgement left by CAN channel 4.
        Form1.WritedWA = False
        Form1.ProgressBarManage("end", 1, 1)
        Form1.WriteAllOn = False
    End Sub

    ''' <summary>
    ''' Asks the device to store its parameters. CAN uses a two-frame handshake gated on
    ''' SavePhaseOk. Modbus sends one write and then confirms seven steps in order through SaveM1 to
    ''' SaveM7. A success message is shown only when every step is confirmed.
    ''' </summary>
    Public Sub SaveAllParam()
        ' Cleared at exitphase, which both branches and the early Modbus exits reach.
        Form1.SavingOn = True
        Dim FullParameterSent As String
        Dim FullParameterReceive As String
        If Form1.ConnCAN Then
            Dim SavePhase As String = ""
            SavePhase = Form1.AddressCAN
            Dim C1 = "8"
            Dim C2 = "23"
            Dim C3 = "43"
            Dim C5 = "1010"
            Dim C6 = "01"
            Dim C7 = "73617665"
            Dim C8 = "00000000"
            ' Two frames are built from the address and fixed pieces. C2/C3 and C7/C8 have equal
            ' lengths, so taking FullParameterSent.Length characters of the second frame sends it
            ' whole.
            FullParameterSent = SavePhase & C1 & C2 & C5 & C6 & C7
            FullParameterReceive = SavePhase & C1 & C3 & C5 & C6 & C8
            ' The first frame is resent until SavePhaseOk or TimePassed > 8. TimeOutElapsed is
            ' then told whether it failed.
            Form1.seeTime(True)
            Do

                CANWriteLog(Mid(FullParameterSent, 1, FullParameterSent.Length))
                Form1.WaitertimeC(3)
                Form1.seeTime(False)
                If Form1.TimePassed > 8 Then
                    Exit Do
                End If

            Loop Until Form1.SavePhaseOk = True
            Form1.TimeOutElapsed(Not (Form1.SavePhaseOk), "")
            ' The second frame goes out only after the first is acknowledged. The flag is cleared
            ' first so the poll waits for a new acknowledgement.
            If Form1.SavePhaseOk Then
                Form1.SavePhaseOk = False
                Form1.seeTime(True)
                Do
                    CANWriteLog(Mid(FullParameterReceive, 1, FullParameterSent.Length))
                    Form1.WaitertimeC(3)
                    Form1.seeTime(False)
                    If Form1.TimePassed > 8 Then
                        Exit Do
                    End If

                Loop Until Form1.SavePhaseOk = True
                Form1.TimeOutElapsed(Not (Form1.SavePhaseOk), "")
                ' The outcome is captured before the flag is cleared, because it still decides the
                ' success message after the delays.
                Dim SecondPhaseOk As Boolean = Form1.SavePhaseOk
                Form1.SavePhaseOk = False
                ' A 500 ms sleep, WaitertimeD(2) and another 500 ms pass before success is
                ' reported.
                System.Threading.Thread.Sleep(500)
                Form1.WaitertimeD(2)
                System.Threading.Thread.Sleep(500)
                If SecondPhaseOk Then
                    MsgBox("Saving complete!", MsgBoxStyle.Information, "")
                End If
            End If

        ElseIf Form1.ConnModbus Then
            'Writing phase - Saving phase option

            Form1.SaveM1 = False
            ' Each SaveM flag marks one of the seven steps as confirmed. All of them start False
            ' so that every step runs.
            Form1.SaveM2 = False
            Form1.SaveM3 = False
            Form1.SaveM4 = False
            Form1.SaveM5 = False
            Form1.SaveM6 = False
            Form1.SaveM7 = False
            '
            Dim C21 As String = Form1.AddressHex

            ' slaveaddress sits in the function-code position after C21, so the first frame uses
            ' function 10. decimalC "01" makes the seven step frames function 01 reads.
            Dim slaveaddress = "10"
            Dim decimalC = "01"

            Dim phaseC As String = "01C0"
            Dim phase As String = "0020"
            Dim byteCounter As String = "000204"
            Dim phaseQty As String = "0001"
            Dim C8 As String = "61736576"
            ' A function 10 write of 2 registers (4 bytes of C8) starting at 0x01C0.
            FullParameterSent = C21 & slaveaddress & phaseC & byteCounter & C8

            ' Seven single-coil reads at 0x20 to 0x26, one per step, sent in that order.
            Dim phaseData As String = C21 & decimalC & phase & phaseQty
            Dim phaseData1 As String = C21 & decimalC & "0021" & phaseQty
            Dim phaseData2 As String = C21 & decimalC & "0022" & phaseQty
            Dim phaseData3 As String = C21 & decimalC & "0023" & phaseQty
            Dim phaseData4 As String = C21 & decimalC & "0024" & phaseQty
            Dim phaseData5 As String = C21 & decimalC & "0025" & phaseQty
            Dim phaseData6 As String = C21 & decimalC & "0026" & phaseQty
' A retry restarts here: the first frame is resent and the timer restarted. Steps already
' confirmed are skipped because each one is guarded by its SaveM flag being False.
repeatsaveProcedure:

            Dim Phasingok As Boolean = False

            ' The first frame is sent once, with no acknowledgement check, followed by 100 ms plus
            ' the retry delay.
            ModbusWriteLog(DataConvert.ModbusWriteCRCalc(FullParameterSent))
            System.Threading.Thread.Sleep(100 + Readingwait)
            Form1.seeTime(True)
            Do
                ' Each step sets SaveState to its number, then polls until its flag is set or a
                ' deadline passes. The deadlines 2, 6, 10, 14, 18, 20 and 20 are measured from the
                ' one seeTime(True) above, so later steps get only the time that remains.
                If Form1.SaveM1 = False Then
                    Form1.SaveState = 1
                    Do
                        ModbusWriteLog(DataConvert.ModbusWriteCRCalc(phaseData))
                        System.Threading.Thread.Sleep(100 + Readingwait)
                        Form1.WaitertimeC(1)
                        Form1.seeTime(False)
                    Loop Until Form1.SaveM1 = True Or Form1.TimePassed > 2
                    ' On timeout with budget left, the delay grows by 25 ms and the whole
                    ' procedure restarts. Without budget, TimeOutElapsed gets True and control
                    ' jumps to exitphase, skipping the success message and the flag reset.
                    If Not (Form1.SaveM1) And ReadTried < 8 Then
                        Readingwait = Readingwait + 25
                        ReadTried = ReadTried + 1
                        GoTo repeatsaveProcedure
                    End If
                    Form1.TimeOutElapsed(Not (Form1.SaveM1), "")
                    If Not (Form1.SaveM1) Then
                        GoTo exitphase
                    End If
                    ' A 100 ms pause separates confirmed steps.
                    System.Threading.Thread.Sleep(100)
                End If
                If Form1.SaveM2 = False Then
                    Form1.SaveState = 2
                    Do
                        ModbusWriteLog(DataConvert.ModbusWriteCRCalc(phaseData1))
                        System.Threading.Thread.Sleep(100 + Readingwait)
                        Form1.WaitertimeC(1)
                        Form1.seeTime(False)
                    Loop Until Form1.SaveM2 = True Or Form1.TimePassed > 6
                    If Not (Form1.SaveM2) And ReadTried < 8 Then
                        Readingwait = Readingwait + 25
                        ReadTried = ReadTried + 1
                        GoTo repeatsaveProcedure
                    End If
                    Form1.TimeOutElapsed(Not (Form1.SaveM2), "")
                    If Not (Form1.SaveM2) Then
                        GoTo exitphase
                    End If
                    System.Threading.Thread.Sleep(100)
                End If
                If Form1.SaveM3 = False Then
                    Form1.SaveState = 3
                    Do
                        ModbusWriteLog(DataConvert.ModbusWriteCRCalc(phaseData2))
                        System.Threading.Thread.Sleep(100 + Readingwait)
                        Form1.WaitertimeC(1)
                        Form1.seeTime(False)
                    Loop Until Form1.SaveM3 = True Or Form1.TimePassed > 10
                    If Not (Form1.SaveM3) And ReadTried < 8 Then
                        Readingwait = Readingwait + 25
                        ReadTried = ReadTried + 1
                        GoTo repeatsaveProcedure
                    End If
                    Form1.TimeOutElapsed(Not (Form1.SaveM3), "")
                    If Not (Form1.SaveM3) Then
                        GoTo exitphase
                    End If
                    System.Threading.Thread.Sleep(100)
                End If
                If Form1.SaveM4 = False Then
                    Form1.SaveState = 4
                    Do
                        ModbusWriteLog(DataConvert.ModbusWriteCRCalc(phaseData3))
                        System.Threading.Thread.Sleep(100 + Readingwait)
                        Form1.WaitertimeC(1)
                        Form1.seeTime(False)
                    Loop Until Form1.SaveM4 = True Or Form1.TimePassed > 14
                    If Not (Form1.SaveM4) And ReadTried < 8 Then
                        Readingwait = Readingwait + 25
                        ReadTried = ReadTried + 1
                        GoTo repeatsaveProcedure
                    End If
                    Form1.TimeOutElapsed(Not (Form1.SaveM4), "")
                    If Not (Form1.SaveM4) Then
                        GoTo exitphase
                    End If
                    System.Threading.Thread.Sleep(100)
                End If
                If Form1.SaveM5 = False Then
                    Form1.SaveState = 5
                    Do
                        ModbusWriteLog(DataConvert.ModbusWriteCRCalc(phaseData4))
                        System.Threading.Thread.Sleep(100 + Readingwait)
                        Form1.WaitertimeC(1)
                        Form1.seeTime(False)
                    Loop Until Form1.SaveM5 = True Or Form1.TimePassed > 18
                    If Not (Form1.SaveM5) And ReadTried < 8 Then
                        Readingwait = Readingwait + 25
                        ReadTried = ReadTried + 1
                        GoTo repeatsaveProcedure
                    End If
                    Form1.TimeOutElapsed(Not (Form1.SaveM5), "")
                    If Not (Form1.SaveM5) Then
                        GoTo exitphase
                    End If
                    System.Threading.Thread.Sleep(100)
                End If
                If Form1.SaveM6 = False Then
                    Form1.SaveState = 6
                    Do
                        ModbusWriteLog(DataConvert.ModbusWriteCRCalc(phaseData5))
                        System.Threading.Thread.Sleep(100 + Readingwait)
                        Form1.WaitertimeC(1)
                        Form1.seeTime(False)
                    Loop Until Form1.SaveM6 = True Or Form1.TimePassed > 20
                    If Not (Form1.SaveM6) And ReadTried < 8 Then
                        Readingwait = Readingwait + 25
                        ReadTried = ReadTried + 1
                        GoTo repeatsaveProcedure
                    End If
                    Form1.TimeOutElapsed(Not (Form1.SaveM6), "")
                    If Not (Form1.SaveM6) Then
                        GoTo exitphase
                    End If
                    System.Threading.Thread.Sleep(100)
                End If
                If Form1.SaveM7 = False Then
                    Form1.SaveState = 7
                    Do
                        ModbusWriteLog(DataConvert.ModbusWriteCRCalc(phaseData6))
                        System.Threading.Thread.Sleep(100 + Readingwait)
                        Form1.WaitertimeC(1)
                        Form1.seeTime(False)
                    Loop Until Form1.SaveM7 = True Or Form1.TimePassed > 20
                    If Not (Form1.SaveM7) And ReadTried < 8 Then
                        Readingwait = Readingwait + 25
                        ReadTried = ReadTried + 1
                        GoTo repeatsaveProcedure
                    End If
                    Form1.TimeOutElapsed(Not (Form1.SaveM7), "")
                    If Not (Form1.SaveM7) Then
                        GoTo exitphase
                    End If
                    System.Threading.Thread.Sleep(100)
                End If
                ' True only when all seven steps are confirmed. Otherwise the outer loop runs
                ' again until TimePassed > 20.
                Phasingok = Form1.SaveM1 = True And Form1.SaveM2 = True And Form1.SaveM3 = True And Form1.SaveM4 = True And Form1.SaveM5 = True And Form1.SaveM6 = True And Form1.SaveM7 = True
            Loop Until Phasingok = True Or Form1.TimePassed > 20
            If Form1.TimePassed <= 14 Then
                Form1.TimeOutElapsed(Not (Phasingok), "")
            Else
                Form1.TimeOutElapsed(Not (Phasingok), "")
            End If

            ' The same settle delay as the CAN path, run before the result is shown.
            System.Threading.Thread.Sleep(500)
            Form1.WaitertimeD(2)
            System.Threading.Thread.Sleep(500)

            If Phasingok Then
                MsgBox("Saving complete!", MsgBoxStyle.Information, "")
            End If
            ' The flags are reset only on this path; the exitphase jumps leave them as they were.
            Form1.SaveM1 = False
            Form1.SaveM2 = False
            Form1.SaveM3 = False
            Form1.SaveM4 = False
            Form1.SaveM5 = False
            Form1.SaveM6 = False
            Form1.SaveM7 = False
        End If
exitphase:
        Form1.SavingOn = False
    End Sub


End Module
