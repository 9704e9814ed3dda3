''' <summary>
''' Saves and restores the device parameter values shown in Form1's panes, plus four oscilloscope
''' channel selections, as a text file of alternating key and value lines. SaveValues walks
''' CAN_OBJECTS and writes each pane's value under its control name. It asks the device over CAN or
''' Modbus for any channel selection it does not yet have, then ends the file with an empty key and
''' an "END" value. LoadSettings reads those pairs back through LoadControls, which hands each pair
''' to SetProperty to find the matching pane or channel selector, while LoadSettingsCompare copies a
''' file's pairs into Form1.DataConfront instead. Every file routine shares the one FileNo handle,
''' so only one file can be open through this module at a time.
''' </summary>
Module modSettings
    ''' <summary>
    ''' Handle shared by every routine below; it starts at the same -1 that FOpen returns on
    ''' failure, and each Save or Load routine overwrites it before use.
    ''' </summary>
    Dim FileNo As Integer = -1
    ''' <summary>
    ''' Each call writes two lines, key then value, which is the pair layout that LoadControls and
    ''' LoadSettingsCompare read back with two LInput calls; a value containing a line break would
    ''' shift every later pair by one line.
    ''' </summary>
    Private Sub RSet(ByVal Key As String, Value As String)
        Print(FileNo, Key & vbCrLf)
        Print(FileNo, Value & vbCrLf)
    End Sub
    ''' <summary>
    ''' Applies one loaded key/value pair; myObject holds the key text and is compared to strings
    ''' through late binding. A value of "END" stops at once and an empty value leaves the control
    ''' untouched. Any exception inside is swallowed, so a bad value leaves that control as it was
    ''' and loading continues with the next pair.
    ''' </summary>
    Public Sub SetProperty(myObject As Object, Prop As String)
        If myObject Is Nothing Then
            Exit Sub
        End If
        Try
            Select Case Prop
                Case "END"
                    Exit Sub
                Case ""
                Case Else
                    ' Channel keys convert the stored value through SetOscilloscopeValue("write",
                    ' ...) and cache it in Form1.CHParam (indices 0 to 3) before showing it in the
                    ' selector; that cache is what lets SaveValues later write the channel without
                    ' querying the device.
                    If myObject = "ChanSel1" Then
                        Form1.CHParam(0) = Oscilloscope.SetOscilloscopeValue("write", "", Prop)
                        Oscilloscope.ChanSel1.SelectedItem = Form1.CHParam(0)
                    ElseIf myObject = "ChanSel2" Then
                        Form1.CHParam(1) = Oscilloscope.SetOscilloscopeValue("write", "", Prop)
                        Oscilloscope.ChanSel2.SelectedItem = Form1.CHParam(1)
                    ElseIf myObject = "ChanSel3" Then
                        Form1.CHParam(2) = Oscilloscope.SetOscilloscopeValue("write", "", Prop)
                        Oscilloscope.ChanSel3.SelectedItem = Form1.CHParam(2)
                    ElseIf myObject = "ChanSel4" Then
                        Form1.CHParam(3) = Oscilloscope.SetOscilloscopeValue("write", "", Prop)
                        Oscilloscope.ChanSel4.SelectedItem = Form1.CHParam(3)
                    Else
                        ' Finds the CAN_OBJECTS entry whose control name equals the key either
                        ' directly or with "_check" appended; that entry's mode decides which pane
                        ' array is searched for the control.
                        For Each Oper As Object In CAN_OBJECTS
                            Dim ControlNormal As String = Oper.control
                            'SELECTING CHECKBOX BY ADDING "_CHECK" TO THE OBJECT's NAME, THIS IS THE CONVENTION USED IN CAN_OBJECTS FILE
                            Dim ControlCoil As String = Oper.control & "_check"
                            If ControlNormal = myObject Or ControlCoil = myObject Then
                                If Oper.mode = "Norm" Then
                                    ' Index 0 of each pane array is never searched, because every
                                    ' loop here starts at 1.
                                    For i = 1 To Form1.TextboxParametersPanes.Length - 1
                                        If Form1.TextboxParametersPanes(i).Name = myObject Then
                                            ' For these four keys the value is also written into a
                                            ' second textbox pane at a fixed index (199, 195, 196,
                                            ' 197), so both panes show it. Handlers on both are
                                            ' detached before the write and reattached after, so
                                            ' setting the value does not trigger the panes' change
                                            ' handling.
                                            If (myObject = "BootCANnode") Then
                                                Form1.TextboxParametersPanes(199).DeleteEventTextbox()
                                                Form1.TextboxParametersPanes(i).DeleteEventTextbox()
                                                Form1.TextboxParametersPanes(199).Value(Prop)
                                                Form1.TextboxParametersPanes(i).Value(Prop)
                                                Form1.TextboxParametersPanes(199).NewEventTextbox()
                                                Form1.TextboxParametersPanes(i).NewEventTextbox()
                                            ElseIf (myObject = "Heartbeat time") Then
                                                Form1.TextboxParametersPanes(195).DeleteEventTextbox()
                                                Form1.TextboxParametersPanes(i).DeleteEventTextbox()
                                                Form1.TextboxParametersPanes(195).Value(Prop)
                                                Form1.TextboxParametersPanes(i).Value(Prop)
                                                Form1.TextboxParametersPanes(195).NewEventTextbox()
                                                Form1.TextboxParametersPanes(i).NewEventTextbox()
                                            ElseIf (myObject = "Consumer Heart beat 1") Then
                                                Form1.TextboxParametersPanes(196).DeleteEventTextbox()
                                                Form1.TextboxParametersPanes(i).DeleteEventTextbox()
                                                Form1.TextboxParametersPanes(196).Value(Prop)
                                                Form1.TextboxParametersPanes(i).Value(Prop)
                                                Form1.TextboxParametersPanes(196).NewEventTextbox()
                                                Form1.TextboxParametersPanes(i).NewEventTextbox()
                                            ElseIf (myObject = "Consumer Heart beat 2") Then
                                                Form1.TextboxParametersPanes(197).DeleteEventTextbox()
                                                Form1.TextboxParametersPanes(i).DeleteEventTextbox()
                                                Form1.TextboxParametersPanes(197).Value(Prop)
                                                Form1.TextboxParametersPanes(i).Value(Prop)
                                                Form1.TextboxParametersPanes(197).NewEventTextbox()
                                                Form1.TextboxParametersPanes(i).NewEventTextbox()
                                            Else
                                                Form1.TextboxParametersPanes(i).DeleteEventTextbox()
                                                Form1.TextboxParametersPanes(i).Value(Prop)
                                                Form1.TextboxParametersPanes(i).NewEventTextbox()
                                            End If
                                            Exit For
                                        End If
                                    Next
                                    ' Leaving the CAN_OBJECTS loop here means only the first
                                    ' matching object whose mode is Norm, Coil or Combo is
                                    ' applied, even if no pane with that name was found.
                                    Exit For
                                ElseIf Oper.mode = "Coil" Then
                                    For i = 1 To Form1.CoilParametersPanes.Length - 1
                                        ' Both branches do the same work; the "_check" form
                                        ' matches keys that SaveValues writes for objects whose
                                        ' register is "Coil", and the plain form matches the rest.
                                        If Form1.CoilParametersPanes(i).Name & "_check" = myObject Then
                                            Form1.CoilParametersPanes(i).RemoveEventCoil()
                                            Form1.CoilParametersPanes(i).Value(Form1.CoilParametersPanes(i), Prop)
                                            Form1.CoilParametersPanes(i).AddEventCoil()
                                            Exit For
                                        ElseIf Form1.CoilParametersPanes(i).Name = myObject Then
                                            Form1.CoilParametersPanes(i).RemoveEventCoil()
                                            Form1.CoilParametersPanes(i).Value(Form1.CoilParametersPanes(i), Prop)
                                            Form1.CoilParametersPanes(i).AddEventCoil()
                                            Exit For
                                        End If
                                    Next
                                    Exit For
                                ElseIf Oper.mode = "Combo" Then
                                    For i = 1 To Form1.ComboParametersPanes.Length - 1
                                        If Form1.ComboParametersPanes(i).Name = myObject Then
                                            ' As with the textboxes, these three keys are mirrored
                                            ' into combo panes at fixed indices 25, 26 and 27,
                                            ' with events removed around the write; pane 27 is
                                            ' also where SaveValues reads the "CANbitrate" value
                                            ' from.
                                            If (myObject = "Modbusbaudrate") Then
                                                Form1.ComboParametersPanes(25).RemoveEventCombo()
                                                Form1.ComboParametersPanes(i).RemoveEventCombo()
                                                Form1.ComboParametersPanes(25).Value(Prop)
                                                Form1.ComboParametersPanes(i).Value(Prop)
                                                Form1.ComboParametersPanes(25).NewEventCombo()
                                                Form1.ComboParametersPanes(i).NewEventCombo()
                                            ElseIf (myObject = "Pariti") Then
                                                Form1.ComboParametersPanes(26).RemoveEventCombo()
                                                Form1.ComboParametersPanes(i).RemoveEventCombo()
                                                Form1.ComboParametersPanes(26).Value(Prop)
                                                Form1.ComboParametersPanes(i).Value(Prop)
                                                Form1.ComboParametersPanes(26).NewEventCombo()
                                                Form1.ComboParametersPanes(i).NewEventCombo()
                                            ElseIf (myObject = "CANbitrate") Then
                                                Form1.ComboParametersPanes(27).RemoveEventCombo()
                                                Form1.ComboParametersPanes(i).RemoveEventCombo()
                                                Form1.ComboParametersPanes(27).Value(Prop)
                                                Form1.ComboParametersPanes(i).Value(Prop)
                                                Form1.ComboParametersPanes(27).NewEventCombo()
                                                Form1.ComboParametersPanes(i).NewEventCombo()
                                            Else
                                                Form1.ComboParametersPanes(i).RemoveEventCombo()
                                                Form1.ComboParametersPanes(i).Value(Prop)
                                                Form1.ComboParametersPanes(i).NewEventCombo()
                                            End If
                                            Exit For
                                        End If
                                    Next
                                    Exit For
                                End If
                            End If
                        Next
                    End If
            End Select
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Reads pairs from FileNo, which the caller must already have opened for input. Each pair is
    ''' applied before the END test, so the terminating pair ("", "END") still reaches SetProperty,
    ''' where its "END" value makes it do nothing. A file with an odd number of lines makes the
    ''' second LInput fail and goes to the Catch.
    ''' </summary>
    Public Sub LoadControls()
        While Not EOF(FileNo)
            Try
                Dim txtName As String = LInput(FileNo, "Error - Cannot read another line from file ")
                Dim txtValue As String = LInput(FileNo, "Error - Cannot read another line from file ")
                SetProperty(txtName, txtValue)
                If txtName = "END" Or txtValue = "END" Then
                    Exit While
                End If
            Catch ex As Exception
                ' A read failure closes the file and is then rethrown to the caller.
                FClose(FileNo)
                Throw New Exception(ex.Message)
            End Try
        End While
    End Sub
    ''' <summary>
    ''' Type 0 writes the COM buffer as characters and type 1 as hex; any other type still leaves an
    ''' empty file, because OpenMode.Output truncates it.
    ''' </summary>
    Public Sub SaveLog(File As String, type As Integer)
        FileNo = FOpen(File, OpenMode.Output)
        If FileNo = -1 Then Throw New Exception("File - " & File & " cannot be opened for writing!")
        If type = 0 Then
            Print(FileNo, BufferCharCOM & vbCrLf)
        ElseIf type = 1 Then
            Print(FileNo, BufferHexCOM & vbCrLf)
        End If
        Form1.ProgressBarManage("end", 1, 1)
        FClose(FileNo)
    End Sub

    Public Sub SaveValues(File As String)
        FileNo = FOpen(File, OpenMode.Output)
        If FileNo = -1 Then Throw New Exception("File - " & File & " cannot be opened for writing!")
        ' Version lines are written only when their text is non-empty; on load they reach
        ' SetProperty like any other key and change a control only if a CAN_OBJECTS entry has that
        ' control name.
        If Form1.Softwareversion.Text <> "" Then RSet("SOFTWARE VERSION", Form1.Softwareversion.Text)
        If Form1.Firmwareversion.Text <> "" Then RSet("FIRMWARE VERSION", Form1.Firmwareversion.Text)
        Form1.ProgressBarManage("add", 1, 1)
        ' Panes are located by their NameinList text against Oper.name, but the value is stored
        ' under Oper.control, which is what SetProperty later matches against each pane's Name.
        For Each Oper As Object In CAN_OBJECTS
            If Oper.mode = "Norm" Then
                For i = 1 To Form1.TextboxParametersPanes.Length - 1
                    If Form1.TextboxParametersPanes(i).NameinList.Text = Oper.name Then
                        ' CANbitrate is listed with Norm mode but its value is taken from combo
                        ' pane 27, the same pane SetProperty mirrors "CANbitrate" into on load.
                        If Oper.control = "CANbitrate" Then
                            RSet(Oper.control, Form1.ComboParametersPanes(27).SendComboValue)
                        Else
                            RSet(Oper.control, Form1.TextboxParametersPanes(i).GetValue)
                        End If
                        Exit For
                    End If
                Next

            ElseIf Oper.mode = "Coil" Then
                For i = 1 To Form1.CoilParametersPanes.Length - 1
                    If Form1.CoilParametersPanes(i).NameinList.Text = Oper.name Then
                        ' Objects whose register is "Coil" are stored under the control name plus
                        ' "_check", the form SetProperty recognises through ControlCoil.
                        If (Oper.register = "Coil") Then
                            RSet(Oper.control & "_check", Form1.CoilParametersPanes(i).GetValue)
                        Else
                            RSet(Oper.control, Form1.CoilParametersPanes(i).GetValue)
                        End If

                        Exit For
                    End If
                Next

            ElseIf Oper.mode = "Combo" Then
                For i = 1 To Form1.ComboParametersPanes.Length - 1
                    If Form1.ComboParametersPanes(i).NameinList.Text = Oper.name Then
                        RSet(Oper.control, Form1.ComboParametersPanes(i).SendComboValue)
                        Exit For
                    End If
                Next
            End If
        Next
        ' Reset so that only a value set while the polling loops below run can satisfy their exit
        ' tests, rather than one left over from an earlier save.
        Oscilloscope.selectorCH = 0
        Dim SendCommand As String = ""
        Dim cont As Integer = 0
        If Form1.ConnCAN = True Then

            ' Channel 1 is unknown, so the request is sent up to five times with WaitertimeC(2)
            ' between sends, stopping early once selectorCH becomes 1. The line is written either
            ' way, so after five unanswered tries the entry comes from SetOscilloscopeValue with a
            ' Nothing CHParam(0).
            If Form1.CHParam(0) Is Nothing Then
                SendCommand = Form1.AddressCAN & "84F20200000000000"
                Do
                    CANWriteLog(SendCommand)
                    Form1.WaitertimeC(2)
                    cont = cont + 1
                Loop Until Oscilloscope.selectorCH = 1 Or cont >= 5
                RSet("ChanSel1", Oscilloscope.SetOscilloscopeValue("read", Form1.CHParam(0), 0))
            Else
                RSet("ChanSel1", Oscilloscope.SetOscilloscopeValue("read", Form1.CHParam(0), 0))
            End If
            cont = 0
            ' Same polling as channel 1, ending when selectorCH becomes 2 or after five sends.
            If Form1.CHParam(1) Is Nothing Then
                SendCommand = Form1.AddressCAN & "84F21200000000000"
                Do
                    CANWriteLog(SendCommand)
                    Form1.WaitertimeC(2)
                    cont = cont + 1
                Loop Until Oscilloscope.selectorCH = 2 Or cont >= 5
                RSet("ChanSel2", Oscilloscope.SetOscilloscopeValue("read", Form1.CHParam(1), 0))
            Else
                RSet("ChanSel2", Oscilloscope.SetOscilloscopeValue("read", Form1.CHParam(1), 0))
            End If
            Form1.ProgressBarManage("add", 1, 1)
            cont = 0
            ' Same polling, ending when selectorCH becomes 3 or after five sends.
            If Form1.CHParam(2) Is Nothing Then
                SendCommand = Form1.AddressCAN & "84F22200000000000"
                Do
                    CANWriteLog(SendCommand)
                    Form1.WaitertimeC(2)
                    cont = cont + 1
                Loop Until Oscilloscope.selectorCH = 3 Or cont >= 5
                RSet("ChanSel3", Oscilloscope.SetOscilloscopeValue("read", Form1.CHParam(2), 0))
            Else
                RSet("ChanSel3", Oscilloscope.SetOscilloscopeValue("read", Form1.CHParam(2), 0))
            End If
            cont = 0
            ' Same polling, ending when selectorCH becomes 4 or after five sends.
            If Form1.CHParam(3) Is Nothing Then
                SendCommand = Form1.AddressCAN & "84F23200000000000"
                Do
                    CANWriteLog(SendCommand)
                    Form1.WaitertimeC(2)
                    cont = cont + 1
                Loop Until Oscilloscope.selectorCH = 4 Or cont >= 5
                RSet("ChanSel4", Oscilloscope.SetOscilloscopeValue("read", Form1.CHParam(3), 0))
            Else
                RSet("ChanSel4", Oscilloscope.SetOscilloscopeValue("read", Form1.CHParam(3), 0))
            End If
            cont = 0
            Form1.ProgressBarManage("add", 1, 1)
        ElseIf Form1.ConnModbus = True Then
            ' Only CHParam(0) is checked here, yet all four channels are written afterwards in
            ' either branch.
            If Form1.CHParam(0) Is Nothing Then
                Dim cont1 As Integer = 0
                Oscilloscope.MbChSelectionON = True
                ' Each attempt sends one CRC-framed read request, sleeps Readingwait and then
                ' waits with WaitertimeC(1). Because And binds tighter than Or, the loop ends when
                ' MbChSelectionON is False together with CHParam(0) set, or after ten attempts.
                Do
                    ModbusWriteLog(ModbusWriteCRCalc(Form1.AddressHex & "0300000002"))
                    System.Threading.Thread.Sleep(Readingwait)
                    Form1.WaitertimeC(1)
                    cont1 = cont1 + 1
                Loop Until Oscilloscope.MbChSelectionON = False And Form1.CHParam(0) <> Nothing Or cont1 >= 10
                RSet("ChanSel1", Oscilloscope.SetOscilloscopeValue("read", Form1.CHParam(0), 0))
                RSet("ChanSel2", Oscilloscope.SetOscilloscopeValue("read", Form1.CHParam(1), 0))
                RSet("ChanSel3", Oscilloscope.SetOscilloscopeValue("read", Form1.CHParam(2), 0))
                RSet("ChanSel4", Oscilloscope.SetOscilloscopeValue("read", Form1.CHParam(3), 0))
            Else
                RSet("ChanSel1", Oscilloscope.SetOscilloscopeValue("read", Form1.CHParam(0), 0))
                RSet("ChanSel2", Oscilloscope.SetOscilloscopeValue("read", Form1.CHParam(1), 0))
                RSet("ChanSel3", Oscilloscope.SetOscilloscopeValue("read", Form1.CHParam(2), 0))
                RSet("ChanSel4", Oscilloscope.SetOscilloscopeValue("read", Form1.CHParam(3), 0))
            End If

        End If
        ' Terminating pair, written on every path; when neither CAN nor Modbus is connected, the
        ' file holds no ChanSel lines before it.
        RSet("", "END")
        Form1.ProgressBarManage("end", 1, 1)
        FClose(FileNo)
    End Sub
    ''' <summary>
    ''' Reads a settings file into row Nfile of Form1.DataConfront as "name | value" strings and
    ''' stores the number of entries in CompareCounter. The terminating pair is stored too, so a
    ''' file with three pairs plus ("", "END") yields a count of 4. After the first pass over
    ''' CAN_OBJECTS reaches end of file, later passes read nothing.
    ''' </summary>
    Public Sub LoadSettingsCompare(File As String, Nfile As Integer)
        FileNo = FOpen(File, OpenMode.Input)
        If FileNo = -1 Then Throw New Exception("File - " & File & " cannot be opened for reading!")
        Dim counter As Integer = 0
        Dim txtName As String
        Dim txtValue As String
        For Each Oper As Object In CAN_OBJECTS
            While Not EOF(FileNo)
                Try
                    txtName = LInput(FileNo, "Error - Cannot read another line from file ")
                    ' txtValue still holds the previous pair's value here, so after a pair whose
                    ' value is "END" is stored, the next name line is read and reading stops.
                    If txtName = "END" Or txtValue = "END" Then
                        Exit While
                    End If
                    txtValue = LInput(FileNo, "Error - Cannot read another line from file ")
                    Form1.DataConfront(Nfile, counter) = txtName & " | " & txtValue
                Catch ex As Exception
                    FClose(FileNo)
                    Throw New Exception(ex.Message)
                End Try
                counter = counter + 1
            End While
        Next
        Form1.CompareCounter = counter
        FClose(FileNo)
    End Sub
    ''' <summary>
    ''' LoadControls does the reading; if it throws, it has already closed FileNo, so this routine
    ''' does not reach its own FClose.
    ''' </summary>
    Public Sub LoadSettings(File As String)
        FileNo = FOpen(File, OpenMode.Input)
        If FileNo = -1 Then Throw New Exception("File - " & File & " cannot be opened for reading!")
        Form1.ProgressBarManage("add", 1, 1)
        LoadControls()
        Form1.ProgressBarManage("add", 1, 1)
        Form1.ProgressBarManage("end", 1, 1)
        FClose(FileNo)
    End Sub
    ''' <summary>
    ''' FreeFile gives an unused file number; if FileOpen fails, that number is closed and -1 is
    ''' returned, which every caller here turns into an exception.
    ''' </summary>
    Public Function FOpen(File As String, Optional Mode As OpenMode = OpenMode.Input) As Integer
        FOpen = FreeFile()
        Try
            FileOpen(FOpen, File, Mode)
        Catch ex As Exception
            Try
                FileClose(FOpen)
            Catch ex2 As Exception
            End Try
            FOpen = -1
        End Try
    End Function
    ''' <summary>
    ''' Returns 0 on success and -1 if FileClose throws; the callers in this module ignore the
    ''' result.
    ''' </summary>
    Public Function FClose(FILE As Integer) As Integer
        Try
            FileClose(FILE)
        Catch ex As Exception
            Return -1
        End Try
        Return 0
    End Function
    ''' <summary>
    ''' Any LineInput failure, including reading past end of file, is replaced by an exception
    ''' carrying only STR, so the original cause is lost; LoadControls and LoadSettingsCompare pass
    ''' that message on in a new exception.
    ''' </summary>
    Public Function LInput(FILE As Integer, Optional STR As String = "Error - Cannot read another line from file ") As String
        Try
            Return LineInput(FILE)
        Catch ex As Exception
            Throw New Exception(STR)
        End Try
    End Function
End Module
