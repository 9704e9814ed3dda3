' Splits the text last received into Form1.RXArray into separate CAN frames and passes each one to
' whichever request modes are switched on in Form1. The raw text is appended to BufferCharCOM and
' stripped of control sequences. It is then split on "0D", and each piece of 14 or more characters
' goes through MessageParse, is logged to BufferHexCOM and the grid, and is cut into identifier,
' length, address and value fields. Those fields are tested against a chain of Form1 flags, such
' as search, oscilloscope, read-all, write-all, saving, address and baud change and diagnostics.
' Other code sets these flags before a request and then polls the OK flags set here. Last, the
' frame is matched against ParameterLibrary.CAN_OBJECTS so the named control shows the value, and
' RXArray is cleared for the next call.
Partial Module DataManagement
    Public Sub CANDisplay()
        ' ErrorCode is declared outside the frame loop, so it keeps the last decoded value from an
        ' earlier frame of the same call until a branch overwrites it.
        Dim ErrorCode As String = "", DataT As String, Timeval As String, Address As String, DataLength As String, ValueofCH As String

        Dim FoundNodeId As Integer
        Dim stringa As String, stringaHex As String
        stringa = ""
        stringaHex = ""
        ' The whole receive array is turned into text first, so any trailing NUL characters are
        ' kept until the Replace calls below remove them.
        stringa = New String(Form1.RXArray)
        ' The raw text goes into BufferCharCOM before the NUL test below, so it is logged even
        ' when nothing is parsed from it.
        BufferCharCOM += stringa
        ' For a Char, Nothing is the NUL character, so a buffer whose first slot is empty is not
        ' parsed, and it is not cleared at the end of this routine either.
        If Form1.RXArray(0) <> Nothing Then
            ' Trim drops leading and trailing spaces so they do not end up at the start of the
            ' first frame or the end of the last one.
            stringa = Trim(stringa)

            stringaHex = Replace(stringa, "7A", "", 1, stringa.Length)               'Eliminate EOF and Control
            stringaHex = Replace(stringaHex, Chr(13) & Chr(10), "", 1, stringaHex.Length)
            stringaHex = Replace(stringaHex, Chr(7), "", 1, stringaHex.Length)
            stringaHex = Replace(stringaHex, Chr(0), "", 1, stringaHex.Length)
            ' The text is split on the two characters "0D", so each piece holds at most one frame;
            ' the pieces at either end may be empty.
            Dim StringSplit() As String = Split(stringaHex, "0D")
            For Each STR As String In StringSplit
                ' An empty piece has length 0, so the bracketed test is true for it, and every
                ' empty piece takes this empty branch and is skipped.
                If STR = "" And (STR.Length <> 14 And STR.Length <> 16 Or STR.Length <> 42) Then
                Else
                    ' Pieces of 1 to 13 characters are dropped without being logged, because they
                    ' are too short to hold an identifier, a length digit and data.
                    If STR.Length < 14 And STR <> "" Then

                    Else
                        ' MessageParse's result replaces the piece, and that parsed form is what
                        ' is logged to BufferHexCOM and split into fields below.
                        STR = MessageParse(STR)
                        BufferHexCOM += STR & Chr(13) & Chr(10)
                        ' Removing every "t" leaves the three identifier characters at the start,
                        ' which the Mid offsets below depend on.
                        STR = Replace(STR, "t", "", 1, stringaHex.Length)

                        Dim AddressParam As String = UCase(Convert.ToString(&H580 Or Form1.AddressDecimal, 16))
                        Dim AddressParamRX1 As String = UCase(Convert.ToString(&H600 Or Form1.AddressDecimal, 16))
                        Dim AddressParamRX2 As String = UCase(Convert.ToString(&H700 Or Form1.AddressDecimal, 16))

                        Dim AddressParam2 As String = UCase(Convert.ToString(&H180 Or Form1.AddressDecimal, 16))
                        Dim AddressParamRX12 As String = UCase(Convert.ToString(&H280 Or Form1.AddressDecimal, 16))
                        Dim AddressParamRX22 As String = UCase(Convert.ToString(&H380 Or Form1.AddressDecimal, 16))
                        Dim AddressParamRX32 As String = UCase(Convert.ToString(&H480 Or Form1.AddressDecimal, 16))

                        ' DataT is the first two characters of Address, so it is the first data
                        ' byte; the checks below compare it with "60" and "80" to tell replies
                        ' apart.
                        DataT = Mid(STR, 5, 2)

                        ' After the "t" is removed, the layout is 3 characters of identifier
                        ' (Timeval), 1 length digit, then 16 data characters. For
                        ' "5818431810020A000000", Timeval is "581", DataLength is "8", Address is
                        ' "43181002" and ValueofCH is "0A000000".
                        DataLength = Mid(STR, 4, 1)
                        Address = Mid(STR, 5, 8)
                        ValueofCH = Mid(STR, 13, 8)
                        Timeval = Mid(STR, 1, 3)
                        ' Only a reply with address "43181002" and a full 8-character value counts
                        ' as a found node. SearchOn is cleared after the first hit, but
                        ' SearchAllOn is left set, so a full search keeps collecting every
                        ' responding node.
                        If (Form1.SearchAllOn Or Form1.SearchOn) AndAlso (Address = "43181002" And ValueofCH.Length = 8) Then
                            ' Growing the array by one and writing to its new last slot appends
                            ' the node without checking for duplicates.
                            ReDim Preserve Form1.AddressArchives(Form1.AddressArchives.Length)
                            ' The node id is the identifier minus 0x580; for Timeval "581", 0x581
                            ' - 0x580 gives node 1.
                            FoundNodeId = Convert.ToInt32(Timeval, 16) - &H580
                            Form1.AddressArchives(Form1.AddressArchives.Length - 1) = FoundNodeId
                            Form1.SearchOn = False
                        End If
                        ' Every parsed frame reaches the grid before any mode handler runs, so
                        ' frames that leave early through Exit Sub or Continue For are still
                        ' logged.
                        GridFormat_CAN("RX", Timeval, DataLength, Address, ValueofCH, CStr(Date.Now()))

                        If Form1.OscilloOn = True Then
                            ' The receive array is cleared here because the Exit Sub branches
                            ' below return before the clear at the end of the routine. Any frames
                            ' still left in the split text are dropped when a channel value
                            ' arrives.
                            Array.Clear(Form1.RXArray, 0, Form1.RXArray.Length)
                            Dim Decimalval As Double = 0
                            If Address = "431C2000" And ValueofCH.Length = 8 Then
                                ' All four channel reads are decoded with type 6 before being
                                ' plotted, and each match leaves the routine at once, so no other
                                ' handler sees a channel sample.
                                Decimalval = HexMessageToDecimal(ValueofCH, 6, "", "none")
                                Oscilloscope.AssignValuetoChannel(1, Decimalval)
                                Oscilloscope.selectorCH = 1
                                Exit Sub
                            ElseIf Address = "431D2000" And ValueofCH.Length = 8 Then
                                Decimalval = HexMessageToDecimal(ValueofCH, 6, "", "none")
                                Oscilloscope.AssignValuetoChannel(2, Decimalval)
                                Oscilloscope.selectorCH = 2
                                Exit Sub
                            ElseIf Address = "431E2000" And ValueofCH.Length = 8 Then
                                Decimalval = HexMessageToDecimal(ValueofCH, 6, "", "none")
                                Oscilloscope.AssignValuetoChannel(3, Decimalval)
                                Oscilloscope.selectorCH = 3
                                Exit Sub
                            ElseIf Address = "431F2000" And ValueofCH.Length = 8 Then
                                Decimalval = HexMessageToDecimal(ValueofCH, 6, "", "none")
                                Oscilloscope.AssignValuetoChannel(4, Decimalval)
                                ' After channel 4 the selector goes back to 0 and SampleT goes up
                                ' by one, so SampleT counts complete four-channel rounds; channels
                                ' 1 to 3 set the selector to 1, 2 and 3.
                                Oscilloscope.selectorCH = 0
                                Oscilloscope.SampleT += 1
                                Exit Sub
                            End If
                        End If

                        If Form1.ReadAllOn = True AndAlso Address.Length = 8 Then
                            ' Mid from position 3 takes the six characters after the first data
                            ' byte; "43181002" gives "181002". That value must equal MemoIndex for
                            ' the reply to belong to the pending read.
                            Dim AddrCal As String = Mid(Address, 3)
                            If Form1.MemoIndex = AddrCal Then
                                ' Any first byte other than "80" is taken as a good reply and the
                                ' value is stored. An "80" reply raises ErrorMessage only when its
                                ' value is exactly "00000206"; any other "80" value sets no flag.
                                If DataT <> "80" Then
                                    GrabIndexandValue(ValueofCH, Address)

                                    Form1.ReadedRA = True
                                ElseIf DataT = "80" AndAlso ValueofCH = "00000206" Then
                                    Form1.ErrorMessage = True
                                End If
                            End If
                        End If

                        If Form1.WriteAllOn = True AndAlso Address.Length = 8 Then
                            Dim AddrCal As String = Mid(Address, 3)

                            ' A first byte of "80" marks the write as failed. A "60" reply is not
                            ' counted as written here; the channel branches further down handle
                            ' the "6020" to "6023" replies on their own.
                            If Mid(Address, 1, 2) = "80" Then
                                Form1.ErrorMessage = True
                            ElseIf Mid(Address, 1, 2) <> "60" Then
                                ' The write is confirmed only when the returned value matches
                                ' MemoValue character for character, so the case and zero padding
                                ' of MemoValue must follow the frame text.
                                If ValueofCH = Form1.MemoValue Then
                                    Form1.WritedWA = True
                                End If
                            End If
                        End If

                        If Form1.SavingOn = True Then
                            ' Either the reply to "60101001", or any reply with a first byte other
                            ' than "60" and a value of all zeros, marks the save step as done.
                            If Address = "60101001" Then
                                Form1.SavePhaseOk = True
                            End If
                            If Mid(Address, 1, 2) <> "60" And ValueofCH = "00000000" Then
                                Form1.SavePhaseOk = True
                            End If
                        End If

                        If Form1.AddressAssigning = True Then

                            ' ChangeAddrPhaseCAN works as a six-step handshake: phases 0 and 3
                            ' wait for "1720", 1 and 4 for "1620", and 2 and 5 for "1520". Each
                            ' reply with first byte "60" moves the phase on by one. For
                            ' "60172000", Mid gives "1720", which moves phase 0 to 1.
                            If Mid(Address, 3, 4) = "1720" And (Form1.ChangeAddrPhaseCAN = 0 Or Form1.ChangeAddrPhaseCAN = 3) Then
                                If DataT = "60" Then
                                    Form1.AddressAssOkPhase = True
                                    Form1.ChangeAddrPhaseCAN += 1
                                End If
                            ElseIf Mid(Address, 3, 4) = "1620" And (Form1.ChangeAddrPhaseCAN = 1 Or Form1.ChangeAddrPhaseCAN = 4) Then
                                If DataT = "60" Then
                                    Form1.AddressAssOkPhase = True
                                    Form1.ChangeAddrPhaseCAN += 1
                                End If
                            ElseIf Mid(Address, 3, 4) = "1520" And (Form1.ChangeAddrPhaseCAN = 2 Or Form1.ChangeAddrPhaseCAN = 5) Then
                                If DataT = "60" Then
                                    Form1.AddressAssOkPhase = True
                                    Form1.ChangeAddrPhaseCAN += 1
                                End If
                            ElseIf Address = "4F0D2000" Then
                                ' The address change counts as done only when the value read back
                                ' from "4F0D2000", decoded as type 4, equals the address that was
                                ' requested.
                                If Form1.AddressNewSetted = HexMessageToDecimal(ValueofCH, 4, "", "none") Then
                                    Form1.NewAddressAssigned = True
                                    Form1.AddressAssOkPhase = True
                                End If
                            End If
                        End If

                        If Form1.BaudAssigning = True Then

                            ' This is the same six-step handshake as the address change, with its
                            ' own phase counter, so both changes can be tracked without sharing
                            ' state.
                            If Mid(Address, 3, 4) = "1720" And (Form1.ChangeBaudPhaseCAN = 0 Or Form1.ChangeBaudPhaseCAN = 3) Then
                                If DataT = "60" Then
                                    Form1.BaudAssOkPhase = True
                                    Form1.ChangeBaudPhaseCAN += 1
                                End If
                            ElseIf Mid(Address, 3, 4) = "1620" And (Form1.ChangeBaudPhaseCAN = 1 Or Form1.ChangeBaudPhaseCAN = 4) Then
                                If DataT = "60" Then
                                    Form1.BaudAssOkPhase = True
                                    Form1.ChangeBaudPhaseCAN += 1
                                End If
                            ElseIf Mid(Address, 3, 4) = "1520" And (Form1.ChangeBaudPhaseCAN = 2 Or Form1.ChangeBaudPhaseCAN = 5) Then
                                If DataT = "60" Then
                                    Form1.BaudAssOkPhase = True
                                    Form1.ChangeBaudPhaseCAN += 1
                                End If
                            ElseIf Address = "4B682000" Then
                                ' The baud change counts as done only when the value read back
                                ' from "4B682000", decoded as type 4, equals BaudNewSetted.
                                If Form1.BaudNewSetted = HexMessageToDecimal(ValueofCH, 4, "", "none") Then
                                    Form1.NewBaudAssigned = True
                                    Form1.BaudAssOkPhase = True
                                End If
                            End If
                        End If
                        ' RefreshDIstate takes priority: while it is set, the two reset checks
                        ' below are not evaluated.
                        If Form1.RefreshDIstate = True Then
                            If Address = "43FD6000" Then
                                ErrorCode = HexMessageToDecimal(ValueofCH, 3, "DigitalInputBytes", "none")
                                SettoControl("Digital Input Bytes", "Norm", ErrorCode, "Hold")
                                ' Continue For skips every later handler for this frame, including
                                ' the status word display and the table lookup.
                                Continue For
                            End If
                        ElseIf Form1.ResetSoftwareNow = True Then
                            If Address = "4B182000" Then
                                ErrorCode = HexMessageToDecimal(ValueofCH, 3, "", "none")
                                Form1.PhasingCoilValue = ErrorCode
                                Form1.CoilValueOK = True
                            End If
                        Else
                            If Form1.ResetErrorNow = True Then
                                If Address = "4B182000" Then
                                    ErrorCode = HexMessageToDecimal(ValueofCH, 3, "", "none")
                                    Form1.PhasingCoilValue = ErrorCode
                                    Form1.ErrorValueOK = True
                                End If
                            End If
                        End If                             'Check for Phasing before starting
                        ' Both replies set NstartFound, so the waiting code gets one flag
                        ' whichever of the two requests is answered. Continue For then skips the
                        ' later handlers.
                        If Form1.NstartRequest = True Then
                            If Address = "4B592004" Then 'NStart 
                                ErrorCode = HexMessageToDecimal(ValueofCH, 4, "", "none")
                                Form1.Nstart.Text = ErrorCode
                                Form1.NstartFound = True
                                Continue For
                            ElseIf Address = "43181003" Then 'FW Version
                                ' String indexes here are zero-based: for "0A020000", characters 2
                                ' and 3 give "02" (2) and characters 0 and 1 give "0A" (10), so
                                ' the text becomes "2.10".
                                Form1.Firmwareversion.Text = Convert.ToInt64(ValueofCH(2) & ValueofCH(3), 16) & "." & Convert.ToInt64(ValueofCH(0) & ValueofCH(1), 16)
                                Form1.NstartFound = True
                                Continue For
                            End If
                        End If
                        If Form1.DiagnoseOn = True Then
                            Dim ErsrtEvent As String = ""
                            ' EventNum is the last two characters of Address. The "5920", "5820"
                            ' and "5720" groups use it to pick which diagnostic field the value
                            ' goes to.
                            Dim EventNum As String = Mid(Address, 7, 2)
                            ' In the "5920" group, event "04" goes to the Nstart text box, while
                            ' events "01" and "02" are passed raw to TimeStampFormat rather than
                            ' decoded first.
                            If Mid(Address, 3, 4) = "5920" Then
                                If EventNum = "04" Then
                                    ErsrtEvent = HexMessageToDecimal(ValueofCH, 4, "Norm", "none")
                                    Form1.Nstart.Text = ErsrtEvent

                                ElseIf EventNum = "01" Then
                                    Call DiagnosticPanel.TimeStampFormat(DiagnosticPanel.HMin, ValueofCH)
                                ElseIf EventNum = "02" Then
                                    Call DiagnosticPanel.TimeStampFormat(DiagnosticPanel.MsS, ValueofCH)
                                ElseIf EventNum = "03" Then
                                    ErsrtEvent = HexMessageToDecimal(ValueofCH, 4, "Norm", "none")
                                    Call DiagnosticPanel.DiagnosticRead(DiagnosticPanel.HiRes, ErsrtEvent)
                                ElseIf EventNum = "04" Then
                                    ErsrtEvent = HexMessageToDecimal(ValueofCH, 4, "Norm", "none")
                                    Call DiagnosticPanel.DiagnosticRead(DiagnosticPanel.nstartsV, ErsrtEvent)
                                ElseIf EventNum = "05" Then
                                    ErsrtEvent = HexMessageToDecimal(ValueofCH, 4, "Norm", "none")
                                    Call DiagnosticPanel.DiagnosticRead(DiagnosticPanel.StOverf, ErsrtEvent)
                                ElseIf EventNum = "06" Then
                                    ErsrtEvent = HexMessageToDecimal(ValueofCH, 4, "Norm", "none")
                                    Call DiagnosticPanel.DiagnosticRead(DiagnosticPanel.Hoverf, ErsrtEvent)
                                End If
                            Else
                                ' Replies in the "5020" group are accepted here with no action.
                                If Mid(Address, 3, 4) = "5020" Then

                                ElseIf Mid(Address, 3, 4) = "5820" Then
                                    If EventNum = "01" Then
                                        ErsrtEvent = HexMessageToDecimal(ValueofCH, 4, "Norm", "none")
                                        Call DiagnosticPanel.DiagnosticRead(DiagnosticPanel.ErrorCodeDH, ErsrtEvent)
                                        ' ReadPass is set only by event "01" of the "5820" group,
                                        ' so it signals that the first field of that group has
                                        ' arrived.
                                        Form1.ReadPass = True
                                    ElseIf EventNum = "02" Then
                                        Call DiagnosticPanel.TimeStampFormat(DiagnosticPanel.TimeStampHDH, ValueofCH)
                                    ElseIf EventNum = "03" Then
                                        Call DiagnosticPanel.TimeStampFormat(DiagnosticPanel.TimeStampSDH, ValueofCH)
                                    ElseIf EventNum = "04" Then
                                        ErsrtEvent = HexMessageToDecimal(ValueofCH, 4, "Norm", "none")
                                        Call DiagnosticPanel.DiagnosticRead(DiagnosticPanel.HiResDH, ErsrtEvent)
                                    ElseIf EventNum = "05" Then
                                        ErsrtEvent = HexMessageToDecimal(ValueofCH, 4, "Norm", "none")
                                        Call DiagnosticPanel.DiagnosticRead(DiagnosticPanel.NStartDH, ErsrtEvent)
                                    ElseIf EventNum = "06" Then
                                        ErsrtEvent = HexMessageToDecimal(ValueofCH, 4, "Norm", "none")
                                        Call DiagnosticPanel.DiagnosticRead(DiagnosticPanel.StartOverFlDH, ErsrtEvent)
                                    ElseIf EventNum = "07" Then
                                        ErsrtEvent = HexMessageToDecimal(ValueofCH, 4, "Norm", "none")
                                        Call DiagnosticPanel.DiagnosticRead(DiagnosticPanel.HourOverFlDH, ErsrtEvent)
                                    End If
                                ElseIf Mid(Address, 3, 4) = "5720" Then
                                    If EventNum = "01" Then
                                        ErsrtEvent = HexMessageToDecimal(ValueofCH, 4, "Norm", "none")
                                        Call DiagnosticPanel.DiagnosticRead(DiagnosticPanel.NErrors, ErsrtEvent)
                                    ElseIf EventNum = "02" Then
                                        ErsrtEvent = HexMessageToDecimal(ValueofCH, 4, "Norm", "none")
                                        Call DiagnosticPanel.DiagnosticRead(DiagnosticPanel.OPCode, ErsrtEvent)
                                    ElseIf EventNum = "05" Then
                                        ErsrtEvent = HexMessageToDecimal(ValueofCH, 4, "Norm", "none")
                                        Call DiagnosticPanel.DiagnosticRead(DiagnosticPanel.NValidError, ErsrtEvent)
                                    End If
                                End If
                            End If
                        End If
                        ' Each channel-setup reply is decoded as type 1, turned into a label by
                        ' SetOscilloscopeValue, and stored in CHParam for that channel. The label
                        ' is added to the channel's list if it is missing so that it can be
                        ' selected.
                        If Address = "4F202000" And ValueofCH.Length = 8 Then
                            ErrorCode = HexMessageToDecimal(ValueofCH, 1, "", "none")
                            Form1.CHParam(0) = Oscilloscope.SetOscilloscopeValue("write", "", ErrorCode)
                            If Oscilloscope.ChanSel1.Items.Contains(Form1.CHParam(0)) Then
                                Oscilloscope.ChanSel1.SelectedItem = Form1.CHParam(0)
                            Else
                                Oscilloscope.ChanSel1.Items.Add(Form1.CHParam(0))
                                Oscilloscope.ChanSel1.SelectedItem = Form1.CHParam(0)
                            End If
                            ' When neither the Nstart request nor the oscilloscope is running, the
                            ' channel reply also sets NstartFound, so code waiting on that flag is
                            ' released.
                            If Form1.NstartFound = False And Form1.OscilloOn = False Then
                                Form1.NstartFound = True
                            End If
                            ' The selector is set to the number of the channel just configured,
                            ' and ErrorMessage is cleared because a setup reply arrived.
                            Oscilloscope.selectorCH = 1

                            Form1.ErrorMessage = False
                        ElseIf Address = "60202000" And ValueofCH.Length = 8 Then
                            Form1.ErrorMessage = False
                            If Form1.WriteAllOn = True Then
                                Form1.WritedWA = True
                            End If
                        ElseIf Address = "4F212000" And ValueofCH.Length = 8 Then
                            ErrorCode = HexMessageToDecimal(ValueofCH, 1, "", "none")
                            Form1.CHParam(1) = Oscilloscope.SetOscilloscopeValue("write", "", ErrorCode)
                            If Oscilloscope.ChanSel2.Items.Contains(Form1.CHParam(1)) Then
                                Oscilloscope.ChanSel2.SelectedItem = Form1.CHParam(1)
                            Else
                                Oscilloscope.ChanSel2.Items.Add(Form1.CHParam(1))
                                Oscilloscope.ChanSel2.SelectedItem = Form1.CHParam(1)
                            End If
                            If Form1.NstartFound = False And Form1.OscilloOn = False Then
                                Form1.NstartFound = True
                            End If
                            Oscilloscope.selectorCH = 2
                            Form1.ErrorMessage = False
                        ElseIf Address = "60212000" And ValueofCH.Length = 8 Then
                            Form1.ErrorMessage = False
                            If Form1.WriteAllOn = True Then
                                Form1.WritedWA = True
                            End If
                        ElseIf Address = "4F222000" And ValueofCH.Length = 8 Then
                            ErrorCode = HexMessageToDecimal(ValueofCH, 1, "", "none")
                            Form1.CHParam(2) = Oscilloscope.SetOscilloscopeValue("write", "", ErrorCode)
                            If Oscilloscope.ChanSel3.Items.Contains(Form1.CHParam(2)) Then
                                Oscilloscope.ChanSel3.SelectedItem = Form1.CHParam(2)
                            Else
                                Oscilloscope.ChanSel3.Items.Add(Form1.CHParam(2))
                                Oscilloscope.ChanSel3.SelectedItem = Form1.CHParam(2)
                            End If
                            If Form1.NstartFound = False And Form1.OscilloOn = False Then
                                Form1.NstartFound = True
                            End If
                            Oscilloscope.selectorCH = 3
                            Form1.ErrorMessage = False
                        ElseIf Address = "60222000" And ValueofCH.Length = 8 Then
                            Form1.ErrorMessage = False
                            If Form1.WriteAllOn = True Then
                                Form1.WritedWA = True
                            End If
                        ElseIf Address = "4F232000" And ValueofCH.Length = 8 Then
                            ErrorCode = HexMessageToDecimal(ValueofCH, 1, "", "none")
                            Form1.CHParam(3) = Oscilloscope.SetOscilloscopeValue("write", "", ErrorCode)
                            If Oscilloscope.ChanSel4.Items.Contains(Form1.CHParam(3)) Then
                                Oscilloscope.ChanSel4.SelectedItem = Form1.CHParam(3)
                            Else
                                Oscilloscope.ChanSel4.Items.Add(Form1.CHParam(3))
                                Oscilloscope.ChanSel4.SelectedItem = Form1.CHParam(3)
                            End If
                            If Form1.NstartFound = False And Form1.OscilloOn = False Then
                                Form1.NstartFound = True
                            End If
                            Oscilloscope.selectorCH = 4
                            Form1.ErrorMessage = False
                        ElseIf Address = "60232000" And ValueofCH.Length = 8 Then
                            Form1.ErrorMessage = False
                            If Form1.WriteAllOn = True Then
                                Form1.WritedWA = True
                            End If
                        End If

                        ' Bit 3 (0x8) of the status word picks the display; for example 0x28 And
                        ' 0x8 gives 0x8, so the error icon is shown. The value comes from the
                        ' control as it stands before this frame's table update below, so a new
                        ' status word appears on the next frame processed.
                        If (CDbl(GetfromControl("Status word", "Norm")) And &H8) = &H8 Then
                            Form1.StatusPicBoxV.Visible = False
                            Form1.StatusPicBoxX.Visible = True
                            Form1.ErrorStatus.BorderStyle = BorderStyle.None
                            Form1.ErrorStatus.AreaLimitFormat()
                            ' With no stored error value, the error icon is shown with the text
                            ' "OK!".
                            If errValue <> "" Then
                                Form1.ErrorStatus.TextIn(ErrorTranslate(errValue, "state"))
                            Else
                                Form1.ErrorStatus.Label.Text = "OK!"
                            End If
                        Else
                            Form1.StatusPicBoxV.Visible = True
                            Form1.StatusPicBoxX.Visible = False
                            Form1.ErrorStatus.Label.Text = "OK!"
                            Form1.ErrorStatus.AreaLimitFormat()
                        End If

                        ' Replies in the "6920" group update errValue, which the status display
                        ' above uses on the next frame. A zero value resets it to 0 and any other
                        ' value stores its type 4 decode.
                        If Mid(Address, 3, 4) = "6920" Then
                            If ValueofCH = "00000000" Then
                                Form1.ErrorStatus.Label.Text = "OK!"
                                errValue = 0
                            ElseIf ValueofCH <> "00000000" And ValueofCH <> "70117F" Then
                                errValue = HexMessageToDecimal(ValueofCH, 4, "Norm", "none")
                            End If
                        End If

                        ' In this mode every frame is matched against CAN_OBJECTS with no check of
                        ' the command byte. The swapped order turns Address "431C2000" into
                        ' "201C00", which is the form produced by index 0x201C, subindex 0,
                        ' formatted as X4 and X2. The coil words 2018, 2019 and 201B are mapped
                        ' bit by bit onto their coil panes, as in the branch below.
                        If Form1.ExpSDOOn = True Then
                            Dim AddressCh As String = ""
                            Dim ValueofAdd As String = ""
                            ' The scan does not stop at the first match, so every table entry with
                            ' the same index and subindex gets the value.
                            For Each Oby In ParameterLibrary.CAN_OBJECTS
                                AddressCh = $"{Oby.index:X4}{Oby.subindex:X2}"
                                ValueofAdd = Address(4) & Address(5) & Address(2) & Address(3) & Address(6) & Address(7)
                                If AddressCh = ValueofAdd Then
                                    If Mid(Address, 3, 4) = "1820" Or Mid(Address, 3, 4) = "1920" Or Mid(Address, 3, 4) = "1B20" Then
                                        ErrorCode = HexMessageToDecimal(ValueofCH, Oby.type, Oby.control, "none")
                                        SettoControl(Oby.name, Oby.mode, ErrorCode, "Coil")
                                    Else
                                        ErrorCode = HexMessageToDecimal(ValueofCH, Oby.type, "", "none")
                                        SettoControl(Oby.name, Oby.mode, ErrorCode, "")
                                    End If
                                End If
                            Next
                        Else
                            ' Values shorter than 8 characters are ignored here, which also means
                            ' Address is 8 characters long in the branch below, so the character
                            ' indexes used there are in range.
                            If ValueofCH.Length < 8 Then

                            Else
                            ' Replies whose first byte is "60" or "80", and the four channel-setup
                            ' replies handled above, are kept out of the table lookup so they do
                            ' not overwrite displayed values.
                            If Mid(Address, 1, 2) <> "60" And Mid(Address, 1, 2) <> "80" And (Address <> "4F202000" And Address <> "4F212000" And Address <> "4F222000" And Address <> "4F232000") Then

                                Dim AddrCh As String = ""
                                Dim ValofAdd As String = ""

                                    For Each Oby In ParameterLibrary.CAN_OBJECTS
                                        AddrCh = $"{Oby.index:X4}{Oby.subindex:X2}"
                                        ValofAdd = Address(4) & Address(5) & Address(2) & Address(3) & Address(6) & Address(7)
                                        If AddrCh = ValofAdd Then
                                            ' For a "0000" group, the control gets whatever
                                            ' ErrorCode already holds from earlier in this call,
                                            ' without decoding this frame's value.
                                            If Mid(Address, 3, 4) = "0000" Or Address = "0" Then
                                                SettoControl(Oby.name, Oby.mode, ErrorCode, "")
                                            ElseIf Mid(Address, 3, 4) = "1820" Or Mid(Address, 3, 4) = "1920" Or Mid(Address, 3, 4) = "1B20" Then
                                                ErrorCode = HexMessageToDecimal(ValueofCH, Oby.type, Oby.control, "none")
                                                SettoControl(Oby.name, Oby.mode, ErrorCode, "Coil")
                                            Else
                                                ErrorCode = HexMessageToDecimal(ValueofCH, Oby.type, Oby.control, "none")
                                                ' A value of "02000106" ends the scan before any
                                                ' control is updated, so no entry shows it.
                                                If ValueofCH = "02000106" Then
                                                    Exit For
                                                End If
                                                SettoControl(Oby.name, Oby.mode, ErrorCode, "")
                                                ' After the general update, a few named parameters
                                                ' are also copied into the matching ControlPanel
                                                ' text boxes, so both views show the same decoded
                                                ' text.
                                                If Oby.name = "V ref setpoint" Then
                                                    ControlPanel.TargetVoltage.Text = ErrorCode
                                                ElseIf Oby.name = "Torque actual value" Then
                                                    ControlPanel.TorqueActualValue.Text = ErrorCode
                                                ElseIf Oby.name = "DC link circuit voltage" Then
                                                    ControlPanel.DClink_copy.Text = ErrorCode
                                                ElseIf Oby.name = "Position actual value" Then
                                                    ControlPanel.PositionActualValue.Text = ErrorCode
                                                ElseIf Oby.name = "Velocity actual value" Then
                                                    ControlPanel.SpeedActualValue.Text = ErrorCode
                                                ElseIf Oby.name = "Rms Current" Then
                                                    ControlPanel.CurrentRMS_copy.Text = ErrorCode
                                                ElseIf Oby.name = "Control word" Then
                                                    ControlPanel.Controlword_copy.Text = ErrorCode
                                                ElseIf Oby.name = "Target velocity" Then
                                                    ControlPanel.TargetSpeed.Text = ErrorCode
                                                ElseIf Oby.name = "Target position" Then
                                                    ControlPanel.TargetPosition.Text = ErrorCode
                                                ElseIf Oby.name = "Target torque" Then
                                                    ControlPanel.TargetTorque.Text = ErrorCode
                                                End If
                                            End If
                                        End If
                                    Next
                                End If
                            End If
                        End If

                    End If
                End If
            Next
            ' The receive array is cleared only after every frame has been handled, so the next
            ' call does not parse the same text again.
            Array.Clear(Form1.RXArray, 0, Form1.RXArray.Length)
        End If
    End Sub

End Module
