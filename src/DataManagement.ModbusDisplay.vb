' Decodes one received Modbus frame, held as hexadecimal text in Form1.RXArray, and passes its
' contents to whichever feature is currently waiting for a reply. The text is split into
' two-character byte chunks, and the payload is picked out according to the function code. The
' last two chunks are then checked against a CRC computed over the rest of the frame. Only a frame
' whose CRC matches reaches the dispatch section, where a series of mode flags on Form1 each
' decide whether to use it. Those flags, together with the phase counters and accumulated strings
' on Form1, are the shared state through which callers sequence their requests and learn that a
' reply has arrived.
#Region "Libraries"

Imports System.IO.Ports 'Import library for serial communication.
Imports System.Runtime.InteropServices.Marshal
Imports Microsoft.VisualBasic.FileIO
Imports PrileNo.ParameterLibrary

#End Region

Partial Module DataManagement

    ''' <summary>
    ''' Takes no arguments. Its input is the whole content of Form1.RXArray, treated as one frame,
    ''' and its results are written to Form1 fields, control texts and panel updates.
    ''' </summary>
    Sub ModbusDisplay()
        Dim line As String = ""
        Dim str As String = ""
        Dim tabl(4) As String
        ' Holds the register or coil address echoed by a function 05 or 10 reply. It stays empty
        ' for every other function, and the baud and address change steps use that to tell a write
        ' echo from a read reply.
        Dim timeco As String = ""
        line = New String(Form1.RXArray)

        ' The raw line, nulls included, is appended to BufferCharCOM before any length or CRC
        ' check, so rejected frames are kept there too.
        BufferCharCOM += line
        ' The receive array is emptied so the next reception does not mix with this frame's
        ' characters.
        Array.Clear(Form1.RXArray, 0, Form1.RXArray.Length)

        If Not (Form1.RXArray(0) = "" Or Form1.RXArray(0) = vbCrLf) Then
            'Clean the line from not-ascii characters
            line = Trim(line)
            ' Any null characters coming from the array are removed, leaving hex text with two
            ' characters per byte.
            str = Replace(line, vbNullChar, "") 'str is ready to be printed but has not leading "0"

            ' More than six hex characters are needed, which is more than address, function and
            ' byte count together. Shorter or empty lines go no further than the buffer append
            ' above.
            If Not (str = "" Or str.Length <= 6) Then 'CRC MODBUS
                ' The last four hex characters are the two CRC bytes. CommandFunction and
                ' FunctionCode are set provisionally here and taken again from the chunk array
                ' below.
                Dim AddressModbus As String = Mid(str, 1, str.Length - 4)
                Dim CRC As String = Mid(str, str.Length - 3)

                Dim CommandFunction As String = Mid(str, 1, 2)
                Dim FunctionCode As String = Mid(str, 3, 2)
                Dim PayloadByte As String
                Dim Payload As String

                Dim chunkArr(20) As String
                ' The shared receive counter is reset once a line is long enough to be parsed.
                Form1.RXCnt = 0
                Dim cnt As Integer = 0
                Dim cnt2 As Integer = 0

                Array.Clear(chunkArr, 1, chunkArr.Length - 1)
                ' Each character is appended to the current chunk, and after every second
                ' character the index moves on. ReDim before each append grows the array to one
                ' element per byte. Example: "0103020064B9AF" gives 01, 03, 02, 00, 64, B9, AF. An
                ' odd-length line leaves a one-character last chunk.
                For Each chunk As Char In str
                    ReDim Preserve chunkArr(cnt)
                    chunkArr(cnt) += chunk ' Load the chunks into chunkArr
                    cnt2 += 1
                    If cnt2 Mod 2 = 0 Then
                        cnt += 1
                    End If
                Next
                ' Chunk 0 is the slave address and chunk 1 the function code. These are used by
                ' every branch below.
                CommandFunction = chunkArr(0) 'Define the first element to be the modbus address
                FunctionCode = chunkArr(1) 'Define the second element to be the modbus Function
                Payload = ""
                ' For function 01, chunk 2 is the byte count and only the single byte in chunk 3
                ' is taken as payload.
                If FunctionCode = "01" Then
                    PayloadByte = chunkArr(2)
                    Payload = chunkArr(3)
                ElseIf FunctionCode = "03" Then
                    PayloadByte = chunkArr(2)
                    If PayloadByte = "01" Then
                        Payload = chunkArr(3)
                    ElseIf PayloadByte = "02" Then
                        Payload = chunkArr(3) & chunkArr(4)
                    Else
                        Dim Payloadbyte1 As Integer = CLng(Format("&H0" & PayloadByte, ""))
                        For LoadInPayload As Integer = 3 To chunkArr.Length - 3
                            Payload += chunkArr(LoadInPayload)
                        Next
                    End If
                ElseIf FunctionCode = "04" Then
                    PayloadByte = chunkArr(2)
                    If PayloadByte = "01" Then
                        Payload = chunkArr(3)
                    ElseIf PayloadByte = "02" Then
                        Payload = chunkArr(3) & chunkArr(4)
                    Else
                        Dim Payloadbyte1 As Integer = CLng(Format("&H0" & PayloadByte, ""))
                        For LoadInPayload As Integer = 3 To chunkArr.Length - 3
                            Payload += chunkArr(LoadInPayload)
                        Next
                    End If
                ElseIf FunctionCode = "05" Then
                    timeco = chunkArr(2) & chunkArr(3)
                    Payload = chunkArr(4)
                ElseIf FunctionCode = "0F" Then
                ElseIf FunctionCode = "10" And chunkArr.Length >= 6 Then
                    timeco = chunkArr(2) & chunkArr(3)
                    PayloadByte = chunkArr(4) & chunkArr(5)
                ElseIf chunkArr(1) & chunkArr(2) = "2B0E" Then
                    PayloadByte = chunkArr(2)
                    If PayloadByte = "01" Then
                        Payload = chunkArr(3)
                    ElseIf PayloadByte = "02" Then
                        Payload = chunkArr(3) & chunkArr(4)
                    Else
                        For LoadInPayload As Integer = 3 To chunkArr.Length - 3
                            Payload += chunkArr(LoadInPayload)
                        Next

                    End If

                End If
                ' The two trailing chunks are the CRC as received. Shrinking the array by two
                ' afterwards means that every later index into chunkArr refers to the frame
                ' without its CRC.
                Dim CRCReceived As String = chunkArr(chunkArr.Length - 2) & chunkArr(chunkArr.Length - 1)
                ReDim Preserve chunkArr(chunkArr.Length - 3)
                Dim MessageNoCRC As String = Mid(str, 1, str.Length - 4)
                ' CountingCRC runs over the remaining chunks, and its text must equal the two
                ' received chunks joined in the same order and letter case. On a mismatch the
                ' frame is dropped silently.
                Dim CRCCalculated As String = CountingCRC(chunkArr)
                If CRCReceived = CRCCalculated Then


                    ' Only frames that pass the CRC check are logged.
                    ModbusReadLog(str)

                    ' An 18-character frame has 9 bytes: address, function and byte count, 4 data
                    ' bytes and 2 CRC bytes, so Payload holds 8 hex characters.
                    If Oscilloscope.MbChSelectionON = True And str.Length = 18 Then

                        Dim AddFunc As Integer
                        Dim Addvoltp As Integer
                        Dim Addvoltn As Integer
                        Dim Addcurr As Integer

                        ' Each payload byte is turned into a channel parameter by
                        ' SetOscilloscopeValue. The first byte goes to CHParam(1)/ChanSel2, then
                        ' CHParam(0)/ChanSel1, CHParam(3)/ChanSel4 and CHParam(2)/ChanSel3, which
                        ' fixes the reply's byte order to that channel order.
                        AddFunc = Convert.ToInt32(Mid(Payload, 1, 2), 16)
                        Form1.CHParam(1) = Oscilloscope.SetOscilloscopeValue("write", "", AddFunc)

                        ' A parameter already in the list is selected, while a new one is only
                        ' added and not selected. selectorCH is overwritten after each channel and
                        ' ends at 3.
                        If Oscilloscope.ChanSel2.Items.Contains(Form1.CHParam(1)) Then
                            Oscilloscope.ChanSel2.SelectedItem = Form1.CHParam(1)
                        Else
                            Oscilloscope.ChanSel2.Items.Add(Form1.CHParam(1))
                        End If
                        Oscilloscope.selectorCH = 2

                        Addvoltp = Convert.ToInt32(Mid(Payload, 3, 2), 16)
                        Form1.CHParam(0) = Oscilloscope.SetOscilloscopeValue("write", "", Addvoltp)

                        If Oscilloscope.ChanSel1.Items.Contains(Form1.CHParam(0)) Then
                            Oscilloscope.ChanSel1.SelectedItem = Form1.CHParam(0)
                        Else
                            Oscilloscope.ChanSel1.Items.Add(Form1.CHParam(0))
                        End If
                        Oscilloscope.selectorCH = 1

                        Addvoltn = Convert.ToInt32(Mid(Payload, 5, 2), 16)
                        Form1.CHParam(3) = Oscilloscope.SetOscilloscopeValue("write", "", Addvoltn)

                        If Oscilloscope.ChanSel4.Items.Contains(Form1.CHParam(3)) Then
                            Oscilloscope.ChanSel4.SelectedItem = Form1.CHParam(3)
                        Else
                            Oscilloscope.ChanSel4.Items.Add(Form1.CHParam(3))
                        End If
                        Oscilloscope.selectorCH = 4

                        Addcurr = Convert.ToInt32(Mid(Payload, 7, 2), 16)
                        Form1.CHParam(2) = Oscilloscope.SetOscilloscopeValue("write", "", Addcurr)

                        If Oscilloscope.ChanSel3.Items.Contains(Form1.CHParam(2)) Then
                            Oscilloscope.ChanSel3.SelectedItem = Form1.CHParam(2)
                        Else
                            Oscilloscope.ChanSel3.Items.Add(Form1.CHParam(2))
                        End If
                        Oscilloscope.selectorCH = 3
                        ' Clearing the flag means that only one reply per request configures the
                        ' channels.
                        Oscilloscope.MbChSelectionON = False



                    End If

                    ' A 42-character frame has 21 bytes: 3 header bytes, 16 data bytes and 2 CRC
                    ' bytes. The 32-character payload is cut into four 8-character values, one per
                    ' channel, each converted with type code 6.
                    If Form1.OscilloOn = True And str.Length = 42 Then
                        Dim readValueCH1 As Double = 0
                        Dim readValueCH2 As Double = 0
                        Dim readValueCH3 As Double = 0
                        Dim readValueCH4 As Double = 0

                        readValueCH1 = HexMessageToDecimal(Mid(Payload, 1, 8), 6, "", "none")
                        Oscilloscope.AssignValuetoChannel(1, readValueCH1)

                        readValueCH2 = HexMessageToDecimal(Mid(Payload, 9, 8), 6, "", "none")
                        Oscilloscope.AssignValuetoChannel(2, readValueCH2)

                        readValueCH3 = HexMessageToDecimal(Mid(Payload, 17, 8), 6, "", "none")
                        Oscilloscope.AssignValuetoChannel(3, readValueCH3)

                        readValueCH4 = HexMessageToDecimal(Mid(Payload, 25, 8), 6, "", "none")
                        Oscilloscope.AssignValuetoChannel(4, readValueCH4)

                        ' SampleT counts the samples delivered to the oscilloscope.
                        Oscilloscope.SampleT += 1

                        ' Leaving here means a streamed sample frame is only logged and plotted.
                        ' None of the handlers below see it, even if their flags are set.
                        Exit Sub

                    End If


                    ' For control panel polling, the reply is matched to the register in MemoIndex
                    ' only when its function code equals Form1.ModbusFunction. A MemoIndex of
                    ' "0000" turns this matching off.
                    If (Form1.PanelReading = True) Then
                        If Form1.MemoIndex <> "0000" Then
                            If chunkArr(1) = Form1.ModbusFunction Then

                                Dim Readvalue As Double = Nothing

                                If Not Payload = "" Then
                                    ' Each MemoIndex branch converts the payload (all of it, or a
                                    ' 4-character slice) with its own type code, pushes the value
                                    ' through SettoControl, copies it to the matching ControlPanel
                                    ' box and sets ReadCtrlpanelN to a fixed number for that
                                    ' register. A MemoIndex not listed here changes nothing.
                                    If Form1.MemoIndex = "0029" Then 'type is special_number so it will be a float converted by bithl automatically
                                        Readvalue = HexMessageToDecimal(Payload, 6, "", "none") 'cast volt as double inside the hexconversion to be sure that the conversion is the right one
                                        SettoControl("V ref setpoint", "Norm", Readvalue, "")
                                        ControlPanel.TargetVoltage.Text = Readvalue
                                        Form1.ReadCtrlpanelN = 0

                                    ElseIf Form1.MemoIndex = "0073" Then 'type is special_number so it will be a float converted by bithl automatically

                                        Readvalue = HexMessageToDecimal(Mid(Payload, 1, 4), 2, "", "none") 'cast volt as double inside the hexconversion to be sure that the conversion is the right one
                                        SettoControl("Torque actual value", "Norm", Readvalue, "")
                                        ControlPanel.TorqueActualValue.Text = Readvalue
                                        Form1.ReadCtrlpanelN = 3

                                    ElseIf Form1.MemoIndex = "0076" Then 'type is uint byte so the bithl must be applied
                                        Readvalue = HexMessageToDecimal(Payload, 5, "", "none") 'cast volt as double inside the hexconversion to be sure that the conversion is the right one
                                        ' The DC link value is shown only when it lies strictly
                                        ' between 1000 and 130000. ReadCtrlpanelN becomes 4 either
                                        ' way, so an out-of-range reading leaves the previous text
                                        ' on screen.
                                        If Readvalue > 1000 And Readvalue < 130000 Then
                                            SettoControl("DC link circuit voltage", "Norm", Readvalue, "")
                                            ControlPanel.DClink_copy.Text = Readvalue
                                        End If
                                        Form1.ReadCtrlpanelN = 4

                                    ElseIf Form1.MemoIndex = "0078" Then 'type is uint byte so the bithl must be applied
                                        Readvalue = HexMessageToDecimal(Payload, 4, "", "none") 'cast volt as double inside the hexconversion to be sure that the conversion is the right one
                                        SettoControl("Position actual value", "Norm", Readvalue, "")
                                        ControlPanel.PositionActualValue.Text = Readvalue
                                        Form1.ReadCtrlpanelN = 2

                                    ElseIf Form1.MemoIndex = "007B" Then 'type is uint byte so the bithl must be applied
                                        Readvalue = HexMessageToDecimal(Payload, 4, "", "none") 'cast volt as double inside the hexconversion to be sure that the conversion is the right one
                                        SettoControl("Velocity actual value", "Norm", Readvalue, "")
                                        ControlPanel.SpeedActualValue.Text = Readvalue
                                        Form1.ReadCtrlpanelN = 1

                                    ElseIf Form1.MemoIndex = "007D" Then 'type is uint byte so the bithl must be applied
                                        Readvalue = HexMessageToDecimal(Payload, 6, "", "none") 'cast volt as double inside the hexconversion to be sure that the conversion is the right one
                                        ' The RMS current value is shown only when it lies
                                        ' strictly between -300 and 300, while ReadCtrlpanelN
                                        ' still becomes 5.
                                        If Readvalue > -300 And Readvalue < 300 Then
                                            SettoControl("Rms Current", "Norm", Readvalue, "")
                                            ControlPanel.CurrentRMS_copy.Text = Readvalue
                                        End If
                                        Form1.ReadCtrlpanelN = 5

                                    ElseIf Form1.MemoIndex = "009B" Then 'type is uint byte so the bithl must be applied
                                        Readvalue = HexMessageToDecimal(Mid(Payload, 1, 4), 3, "", "none") 'cast volt as double inside the hexconversion to be sure that the conversion is the right one
                                        SettoControl("Control word", "Norm", Readvalue, "")
                                        ControlPanel.Controlword_copy.Text = Readvalue
                                        Form1.ReadCtrlpanelN = 6

                                    ElseIf Form1.MemoIndex = "009C" Then 'type is special_number so it will be a float converted by bithl automatically

                                        ' Only characters 3 to 6, the second and third payload
                                        ' bytes, are converted here. The result goes to a combo
                                        ' control and has no ControlPanel text box.
                                        Readvalue = HexMessageToDecimal(Mid(Payload, 3, 4), 0, "", "none") 'cast volt as double inside the hexconversion to be sure that the conversion is the right one
                                        SettoControl("Modes of operation", "Combo", Readvalue, "")
                                        Form1.ReadCtrlpanelN = 7

                                    ElseIf Form1.MemoIndex = "009D" Then 'type is uint byte so the bithl must be applied
                                        Readvalue = HexMessageToDecimal(Payload, 4, "", "none") 'cast volt as double inside the hexconversion to be sure that the conversion is the right one
                                        SettoControl("Target velocity", "Norm", Readvalue, "")
                                        ControlPanel.TargetSpeed.Text = Readvalue
                                        Form1.ReadCtrlpanelN = 8

                                    ElseIf Form1.MemoIndex = "0116" Then 'type is uint byte so the bithl must be applied
                                        Readvalue = HexMessageToDecimal(Payload, 4, "", "none") 'cast volt as double inside the hexconversion to be sure that the conversion is the right one
                                        SettoControl("Target position", "Norm", Readvalue, "")
                                        ControlPanel.TargetPosition.Text = Readvalue
                                        Form1.ReadCtrlpanelN = 9

                                    ElseIf Form1.MemoIndex = "010D" Then 'type is uint byte so the bithl must be applied
                                        Readvalue = HexMessageToDecimal(Mid(Payload, 1, 4), 2, "", "none") 'cast volt as double inside the hexconversion to be sure that the conversion is the right one
                                        SettoControl("Target torque", "Norm", Readvalue, "")
                                        ControlPanel.TargetTorque.Text = Readvalue
                                        Form1.ReadCtrlpanelN = 10
                                    End If
                                End If
                            End If
                        End If
                    End If

                    ' Every valid reply during a search adds its address byte to AddressArchives.
                    ' ReDim with the old length as upper bound grows the array by one; for
                    ' example, a reply from address "0A" appends 10. SearchOn is cleared after one
                    ' hit but SearchAllOn is not, so a search-all collects every responding
                    ' address.
                    If Form1.SearchAllOn = True Or Form1.SearchOn = True Then 'SPECIAL FUNCTION ONLY FOR CONNCHECK
                        ReDim Preserve Form1.AddressArchives(Form1.AddressArchives.Length)
                        Dim AddressArchives1 As Integer = Convert.ToInt32(CommandFunction, 16)
                        Form1.AddressArchives(Form1.AddressArchives.Length - 1) = AddressArchives1
                        Form1.SearchOn = False
                    End If

                    If (Form1.ReadAllOn = True) Then
                        If Form1.ReadHold = True Then
                            If Form1.ParamModbusHold.Length = 0 And CountReadGrab = 0 Then
                                ' Mid(str, 7, Length - 10) drops address, function, byte count and
                                ' CRC.
                                Form1.ParamModbusHold += Mid(str, 7, str.Length - 10)
                                Form1.ReadedRA = True
                            ElseIf Form1.ParamModbusHold.Length = 400 And CountReadGrab = 1 Then
                                ' A repeated reply is rejected by comparing the start of the
                                ' previous stored block with the start of the new data, using 20
                                ' characters (40 for the last two blocks). If they are equal,
                                ' nothing is appended and ReadedRA is not set.
                                RegisterMemo = Mid(Form1.ParamModbusHold, 1, 20)

                                Dim RegisterMemo2 = Mid(str, 7, 20)
                                If (Not RegisterMemo = RegisterMemo2) Then
                                    Form1.ParamModbusHold += Mid(str, 7, str.Length - 10)
                                    Form1.ReadedRA = True
                                End If
                            ElseIf Form1.ParamModbusHold.Length = 800 And CountReadGrab = 2 Then
                                RegisterMemo = Mid(Form1.ParamModbusHold, 401, 20)

                                Dim RegisterMemo2 = Mid(str, 7, 20)
                                If (Not RegisterMemo = RegisterMemo2) Then
                                    Form1.ParamModbusHold += Mid(str, 7, str.Length - 10)
                                    Form1.ReadedRA = True
                                End If
                            ElseIf Form1.ParamModbusHold.Length = 1200 And CountReadGrab = 3 Then
                                RegisterMemo = Mid(Form1.ParamModbusHold, 801, 40)

                                Dim RegisterMemo2 = Mid(str, 7, 40)
                                If (Not RegisterMemo = RegisterMemo2) Then
                                    Form1.ParamModbusHold += Mid(str, 7, str.Length - 10)
                                    Form1.ReadedRA = True
                                End If
                            ElseIf Form1.ParamModbusHold.Length = 1600 And CountReadGrab = 4 Then
                                RegisterMemo = Mid(Form1.ParamModbusHold, 1201, 40)

                                Dim RegisterMemo2 = Mid(str, 7, 40)
                                If (Not RegisterMemo = RegisterMemo2) Then
                                    Form1.ParamModbusHold += Mid(str, 7, str.Length - 10)
                                    Form1.ReadedRA = True
                                End If
                            End If

                        ElseIf Form1.ReadInput = True Then 'this is the readonly variable part of the map
                            ' Input register data is appended unless its first 30 hex characters,
                            ' 15 bytes, are all F.
                            If Not Mid(str, 7, 30) = "FFFFFFFFFFFFFFFFFFFFFFFFFFFFFF" Then
                                Form1.ParamModbusInput += Mid(str, 7, str.Length - 10)
                                Form1.ReadedRA = True
                            End If
                        ElseIf Form1.ReadCoil = True And str.Length = 34 Then
                            Form1.ParamModbusCoil += Mid(str, 7, str.Length - 10)
                            Form1.ReadedRA = True
                        End If
                    End If

                    If Form1.WriteAllOn = True Then
                        ' An error is flagged only for a function code of exactly "80". Otherwise
                        ' a function 10 or 05 echo counts as written when its address chunks 2 and
                        ' 3 equal MemoIndex; for example, 01 10 00 76 ... matches "0076".
                        If FunctionCode = "80" Then
                            Form1.ErrorMessage = True

                        ElseIf chunkArr(1) = "10" Then

                            If chunkArr(2) & chunkArr(3) = Form1.MemoIndex Then
                                'WRITING PHASE
                                Form1.WritedWA = True
                            End If

                        ElseIf chunkArr(1) = "05" Then ' FORCING COIL to assign parameters
                            If chunkArr(2) & chunkArr(3) = Form1.MemoIndex Then
                                'WRITING PHASE
                                Form1.WritedWA = True
                            End If
                        End If

                    End If

                    ' SaveState chooses which of SaveM1 to SaveM7 is set, and the flag is set only
                    ' when the fourth byte of the frame, chunkArr(3), is "00". A SaveState outside
                    ' 1 to 7 sets nothing.
                    If Form1.SavingOn = True Then ' contains the SAVE cycle that starts with the MemoIndex of each registry and sets two variables that must be read
                        If Form1.SaveState = 1 Then
                            If chunkArr(3) = "00" Then
                                Form1.SaveM1 = True
                            End If
                        ElseIf Form1.SaveState = 2 Then
                            If chunkArr(3) = "00" Then
                                Form1.SaveM2 = True
                            End If
                        ElseIf Form1.SaveState = 3 Then
                            If chunkArr(3) = "00" Then
                                Form1.SaveM3 = True
                            End If
                        ElseIf Form1.SaveState = 4 Then
                            If chunkArr(3) = "00" Then
                                Form1.SaveM4 = True
                            End If
                        ElseIf Form1.SaveState = 5 Then
                            If chunkArr(3) = "00" Then
                                Form1.SaveM5 = True
                            End If
                        ElseIf Form1.SaveState = 6 Then
                            If chunkArr(3) = "00" Then
                                Form1.SaveM6 = True
                            End If
                        ElseIf Form1.SaveState = 7 Then
                            If chunkArr(3) = "00" Then
                                Form1.SaveM7 = True
                            End If
                        End If

                    End If

                    If Form1.BaudAssigning = True Then

                        ' A baud change expects write echoes to 01C2, 01C4 and 01C5 in that order,
                        ' through phases 0-2 and again 3-5. Each echo needs an empty Payload, so
                        ' only function 10 echoes qualify. Example: at phase 0, an 01C2 echo gives
                        ' phase 1, 01C4 gives 2 and 01C5 gives 3.
                        If timeco = "01C2" And Payload = "" And (Form1.ChangeBaudPhaseCAN = 0 Or Form1.ChangeBaudPhaseCAN = 3) Then
                            Form1.BaudAssOkPhase = True
                            Form1.ChangeBaudPhaseCAN += 1


                        ElseIf timeco = "01C4" And Payload = "" And (Form1.ChangeBaudPhaseCAN = 1 Or Form1.ChangeBaudPhaseCAN = 4) Then
                            Form1.BaudAssOkPhase = True
                            Form1.ChangeBaudPhaseCAN += 1


                        ElseIf timeco = "01C5" And Payload = "" And (Form1.ChangeBaudPhaseCAN = 2 Or Form1.ChangeBaudPhaseCAN = 5) Then
                            Form1.BaudAssOkPhase = True
                            Form1.ChangeBaudPhaseCAN += 1

                        ElseIf timeco = "" And (Form1.ChangeBaudPhaseCAN = 3 Or Form1.ChangeBaudPhaseCAN = 6) Then
                            ' At phase 3 or 6, a reply with no echoed address is read as one
                            ' hexadecimal number ("0004" gives 4) and compared with BaudNewSetted.
                            ' On a mismatch both flags and the phase stay unchanged.
                            If Convert.ToInt32(Payload, 16) = Form1.BaudNewSetted Then
                                Form1.NewBaudAssigned = True
                                Form1.BaudAssOkPhase = True

                            End If
                        End If

                    End If

                    If Form1.AddressAssigning = True Then

                        ' An address change follows the same three-echo sequence and phase numbers
                        ' on ChangeAddrPhaseCAN, and ends by comparing the read value with
                        ' AddressNewSetted.
                        If timeco = "01C2" And Payload = "" And (Form1.ChangeAddrPhaseCAN = 0 Or Form1.ChangeAddrPhaseCAN = 3) Then
                            Form1.AddressAssOkPhase = True
                            Form1.ChangeAddrPhaseCAN += 1


                        ElseIf timeco = "01C4" And Payload = "" And (Form1.ChangeAddrPhaseCAN = 1 Or Form1.ChangeAddrPhaseCAN = 4) Then
                            Form1.AddressAssOkPhase = True
                            Form1.ChangeAddrPhaseCAN += 1


                        ElseIf timeco = "01C5" And Payload = "" And (Form1.ChangeAddrPhaseCAN = 2 Or Form1.ChangeAddrPhaseCAN = 5) Then
                            Form1.AddressAssOkPhase = True
                            Form1.ChangeAddrPhaseCAN += 1

                        ElseIf timeco = "" And (Form1.ChangeAddrPhaseCAN = 3 Or Form1.ChangeAddrPhaseCAN = 6) Then
                            If Convert.ToInt32(Payload, 16) = Form1.AddressNewSetted Then
                                Form1.NewAddressAssigned = True
                                Form1.AddressAssOkPhase = True

                            End If
                        End If


                    End If

                    ' The digital input refresh takes precedence over ResetErrorNow. It converts
                    ' the first two payload bytes and passes them to SettoControl with register
                    ' "Hold", while the ResetErrorNow conversion is kept only in a local variable.
                    If Form1.RefreshDIstate = True Then
                        Dim readvalue As Double = Nothing
                        readvalue = HexMessageToDecimal(Mid(Payload, 1, 4), 3, "DigitalInputBytes", "none")
                        SettoControl("Digital Input Bytes", "Norm", readvalue, "Hold")
                    ElseIf Form1.ResetErrorNow = True Then
                        Dim readvalue As Double = Nothing
                        readvalue = HexMessageToDecimal(Payload, 3, "", "none")
                    End If


                    If Form1.NstartRequest = True Then
                        ' A Modbus read device identification reply (function 2B, MEI type 0E)
                        ' carries the firmware version as text. The first byte equal to 2E, the
                        ' ASCII code for '.', marks the dot, and the bytes around it are converted
                        ' with hex2ascii.
                        If chunkArr(1) & chunkArr(2) = "2B0E" Then

                            Dim FirmwareVersion As String = ""
                            For ByteIndex As Integer = 0 To chunkArr.Length - 1
                                If chunkArr(ByteIndex) = "2E" Then
                                    Try
                                        ' One byte before the dot and two after it are taken. If
                                        ' the second byte after the dot lies past the end of the
                                        ' array, the exception goes to the Catch, which uses only
                                        ' one byte after the dot and puts "0" in front of it.
                                        FirmwareVersion = hex2ascii(chunkArr(ByteIndex - 1)) & "." & hex2ascii(chunkArr(ByteIndex + 1)) & hex2ascii(chunkArr(ByteIndex + 2))
                                    Catch ex As Exception
                                        FirmwareVersion = hex2ascii(chunkArr(ByteIndex - 1)) & ".0" & hex2ascii(chunkArr(ByteIndex + 1))
                                    End Try


                                    Exit For
                                End If
                            Next
                            Form1.Firmwareversion.Text = FirmwareVersion

                        ElseIf Form1.Nstart.Text = "" Then
                            Dim readvalue As Integer = Nothing
                            readvalue = HexMessageToDecimal(Mid(Payload, 1, 4), 4, "", "none")
                            Form1.Nstart.Text = readvalue
                        End If

                    End If

                    ' Diagnostics resize chunkArr from its byte count. A count of "00" gives 8
                    ' elements, cut back to 6. Otherwise the count plus 4 is the top index; for
                    ' example, "08" gives 13 elements (3 header, 8 data, 2 CRC), the last two
                    ' become CRCReceived, and the array is then cut back to header and data.
                    ' Elements added by a resize are Nothing.
                    If Form1.DiagnoseOn = True And Not chunkArr.Length <= 2 Then
                        Dim payloadLen As Integer
                        If chunkArr(2) = "00" Then
                            payloadLen = 7
                            ReDim Preserve chunkArr(payloadLen)
                            CRCReceived = chunkArr(chunkArr.Length - 2) & chunkArr(chunkArr.Length - 1)
                            ReDim Preserve chunkArr(payloadLen - 2)
                        Else
                            payloadLen = Convert.ToInt64(chunkArr(2), 16) + 4
                            ReDim Preserve chunkArr(payloadLen)
                            CRCReceived = chunkArr(chunkArr.Length - 2) & chunkArr(chunkArr.Length - 1)
                            ReDim Preserve chunkArr(payloadLen - 2) 'TO EXCLUDE CRC BYTES
                        End If
                        Dim TimeReadout As String = ""
                        ' Prepending from the last index rebuilds the chunks in their original
                        ' order as one string.
                        For inversort As Integer = chunkArr.Length - 1 To 0 Step -1
                            TimeReadout = chunkArr(inversort) & TimeReadout
                        Next

                        ' NErrorModbus tells which diagnostic record the reply holds. In record 1,
                        ' the first two 4-character fields are time stamps and the next four are
                        ' 2-byte counters converted with type code 2.
                        If Form1.NErrorModbus = 1 Then
                            DiagnosticPanel.TimeStampFormat(DiagnosticPanel.HMin, Mid(Payload, 1, 4))
                            DiagnosticPanel.TimeStampFormat(DiagnosticPanel.MsS, Mid(Payload, 5, 4))

                            Dim nstartsV As String = HexMessageToDecimal(Mid(Payload, 9, 4), 2, "", "none")
                            DiagnosticPanel.DiagnosticRead(DiagnosticPanel.nstartsV, nstartsV)
                            Dim HiRes As String = HexMessageToDecimal(Mid(Payload, 13, 4), 2, "", "none")
                            DiagnosticPanel.DiagnosticRead(DiagnosticPanel.HiRes, HiRes)
                            Dim StOverf As String = HexMessageToDecimal(Mid(Payload, 17, 4), 2, "", "none")
                            DiagnosticPanel.DiagnosticRead(DiagnosticPanel.StOverf, StOverf)
                            Dim Hoverf As String = HexMessageToDecimal(Mid(Payload, 21, 4), 2, "", "none")
                            DiagnosticPanel.DiagnosticRead(DiagnosticPanel.Hoverf, Hoverf)
                            Form1.DiagnoseOK = True
                        ElseIf Form1.NErrorModbus = 2 Then

                            ' Record 2 passes raw hex without conversion: eight characters for the
                            ' error count and characters 11-12 for the valid error field, skipping
                            ' characters 9-10.
                            DiagnosticPanel.DiagnosticRead(DiagnosticPanel.NErrors, Mid(Payload, 1, 8))

                            DiagnosticPanel.DiagnosticRead(DiagnosticPanel.NValidError, Mid(Payload, 11, 2))
                            Form1.DiagnoseOK = True
                        ElseIf Form1.NErrorModbus = 3 Then

                            DiagnosticPanel.DiagnosticRead(DiagnosticPanel.OPCode, Mid(Payload, 1, 4))
                            Form1.DiagnoseOK = True
                        ElseIf Form1.NErrorModbus = 4 Then
                            Dim ErrorCode As String
                            ErrorCode = HexMessageToDecimal(Mid(Payload, 1, 4), 2, "", "none")


                            DiagnosticPanel.DiagnosticRead(DiagnosticPanel.ErrorCodeDH, ErrorCode)


                            DiagnosticPanel.TimeStampFormat(DiagnosticPanel.TimeStampHDH, Mid(Payload, 5, 4))
                            DiagnosticPanel.TimeStampFormat(DiagnosticPanel.TimeStampSDH, Mid(Payload, 9, 4))
                            ' The two formatted time stamp texts are joined and stored in column 1
                            ' of GridBuffer at row DiagnoCounter, which this method does not
                            ' advance. countertime is incremented once per record 4 reply.
                            Form1.TimeStampDh = DiagnosticPanel.TimeStampHDH.Text & DiagnosticPanel.TimeStampSDH.Text
                            Form1.GridBuffer(Form1.DiagnoCounter, 1) = Form1.TimeStampDh
                            Dim NStartDH As String = HexMessageToDecimal(Mid(Payload, 13, 4), 2, "", "none")
                            DiagnosticPanel.DiagnosticRead(DiagnosticPanel.NStartDH, NStartDH)
                            Dim HiResDH As String = HexMessageToDecimal(Mid(Payload, 17, 4), 2, "", "none")
                            DiagnosticPanel.DiagnosticRead(DiagnosticPanel.HiResDH, HiResDH)
                            Dim StartOverFlDH As String = HexMessageToDecimal(Mid(Payload, 21, 4), 2, "", "none")
                            DiagnosticPanel.DiagnosticRead(DiagnosticPanel.StartOverFlDH, StartOverFlDH)
                            Dim HourOverFlDH As String = HexMessageToDecimal(Mid(Payload, 25, 4), 2, "", "none")
                            DiagnosticPanel.DiagnosticRead(DiagnosticPanel.HourOverFlDH, HourOverFlDH)
                            Form1.DiagnoseOK = True


                            countertime += 1

                        ElseIf Form1.NErrorModbus = 5 Then
                            ' Record 5 only signals completion: characters 7-12, the three bytes
                            ' after address, function and byte count, must be 02 01 FF or 02 01
                            ' 01.
                            If Mid(str, 7, 6) = "0201FF" Or Mid(str, 7, 6) = "020101" Then 'Finished answer
                                Form1.DiagnoseOK = True
                            End If
                        End If


                    End If

                    If Form1.OneRead = True Then

                        Dim typeV As Integer = 0
                        Dim NameV As String = ""
                        Dim modeV As String = ""
                        Dim registerV As String = ""
                        Dim bithlV As String = ""
                        ' For a single read, the four hex digits of MemoIndex become two bytes,
                        ' high then low, and are written to Data_Conv. Intv is read back after
                        ' both are set, and one is added to get the address compared with each
                        ' object's modbusaddr.
                        Dim ReadHighByte As String = Form1.MemoIndex(0)
                        Dim ReadLowByte As String = Form1.MemoIndex(1)
                        Dim ReadHighByte2 As String = Form1.MemoIndex(2)
                        Dim ReadLowByte2 As String = Form1.MemoIndex(3)
                        ParameterLibrary.Data_Conv.Bytev1 = CByte("&H" & ReadHighByte & ReadLowByte)
                        ParameterLibrary.Data_Conv.Bytev0 = CByte("&H" & ReadHighByte2 & ReadLowByte2)
                        Dim Modbusaddrintegral As Integer = ParameterLibrary.Data_Conv.Intv + 1
                        ' The first object with that address supplies type, name, mode, register
                        ' and bithl. If none matches, type 0 and empty strings are passed on.
                        For Each obj In ParameterLibrary.CAN_OBJECTS
                            If obj.modbusaddr = Modbusaddrintegral Then
                                typeV = CType(obj.type, Integer)
                                NameV = obj.name
                                modeV = obj.mode
                                registerV = obj.register
                                bithlV = obj.bithl
                                Exit For
                            End If
                        Next

                        Dim readValue As Double = Nothing
                        If Not Payload = "" Then 'if text is empty in the modbus readlog probably the types does not match

                            readValue = HexMessageToDecimal(Payload, typeV, "", bithlV) 'cast volt as double inside the hexconversion to be sure that the conversion is the right one
                            SettoControl(NameV, modeV, readValue, registerV)
                        End If

                        ' OneRead is cleared even when the payload was empty or no object matched,
                        ' so this handler does not act on a later reply.
                        Form1.OneRead = False


                    End If

                End If
            End If
        End If
    End Sub


End Module
