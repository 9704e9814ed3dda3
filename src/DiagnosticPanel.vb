''' <summary>
''' Reads a device's stored diagnostic error log over either a CAN or a Modbus connection and shows
''' the entries in DiagnoseGrid. LoadErrorClick drives the exchange: it sends fixed requests, then
''' polls shared flags and counters on Form1 (OPcode, ReadPass, DiagnoseOK, Ntimedone, TimePassed)
''' that change as replies are handled. DiagnosticRead and TimeStampFormat each take one reply
''' value, chosen by the sender's name. They write it to labels and to Form1.GridBuffer row
''' Ntimedone, where column 0 is the error code, column 1 the timestamp text and column 2 the start
''' count. GridFormat_Diagnostic then copies the filled rows into the grid, and a cell click passes
''' a row's error code to ErrorTranslate.
''' </summary>
Public Class DiagnosticPanel
    ''' <summary>
    ''' Resets the panel each time it loads: hides the loading label and error viewer, empties any
    ''' grid left from a previous read and shows Form1's current start count in DNStarts.
    ''' </summary>
    Private Sub DiagnosticPanel_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Labeload.Visible = False
        Me.Errorviewer.Visible = False
        Me.Labeload.Text = "Loading..."
        Me.DiagnoseGrid.Rows.Clear()
        Me.DNStarts.Text = Form1.Nstart.Text
    End Sub
    ''' <summary>
    ''' Runs one complete log read. CAN and Modbus take separate branches; both resend requests
    ''' until a Form1 flag or a label shows a reply, and both give up once TimePassed passes a
    ''' limit. A CAN timeout jumps to EndDiagnose and skips GridFormat_Diagnostic, so the grid stays
    ''' empty. The Modbus branch always falls through to the grid fill, and EndDiagnose runs in
    ''' every case.
    ''' </summary>
    Sub LoadErrorClick() Handles LoadError.Click
        ' dowhileOK counts replies that lead to no entry read and ends the read loop once it
        ' passes 10; waitmaxtime counts entries read and caps the loop at 79.
        Dim waitmaxtime As Integer = 0, dowhileOK As Integer = 0
        Me.Errorviewer.Visible = False
        Me.DiagnoseGrid.Rows.Clear()
        ' Ntimedone is both the count of entries read and the GridBuffer row being filled, so it
        ' starts at 0; OPcode is cleared so a code from an earlier run cannot steer the first
        ' pass.
        Form1.Ntimedone = 0
        Form1.OPcode = 0
        ' Stays True for the whole read and is cleared at EndDiagnose.
        Form1.DiagnoseOn = True
        If Form1.ConnCAN = True Then
            ' seeTime(True) before the loop and seeTime(False) inside it bracket the timing that
            ' TimePassed reports, which bounds this loop together with the reply check.
            Form1.seeTime(True)
            Do
                ' The eight frames are resent as one batch on every pass until DiagnosticRead
                ' fills NValidError or TimePassed goes over 5; each send is followed by a 10 ms
                ' sleep and WaitertimeC(2).
                CANWriteLog(Form1.AddressCAN & "84B59200100000000")
                Threading.Thread.Sleep(10)
                Form1.WaitertimeC(2)
                CANWriteLog(Form1.AddressCAN & "84B59200200000000")
                Threading.Thread.Sleep(10)
                Form1.WaitertimeC(2)
                CANWriteLog(Form1.AddressCAN & "84B59200300000000")
                Threading.Thread.Sleep(10)
                Form1.WaitertimeC(2)
                CANWriteLog(Form1.AddressCAN & "84B59200400000000")
                Threading.Thread.Sleep(10)
                Form1.WaitertimeC(2)
                CANWriteLog(Form1.AddressCAN & "84B59200500000000")
                Threading.Thread.Sleep(10)
                Form1.WaitertimeC(2)
                CANWriteLog(Form1.AddressCAN & "84B59200600000000")
                Threading.Thread.Sleep(10)
                Form1.WaitertimeC(2)
                CANWriteLog(Form1.AddressCAN & "84357200100000000")
                Threading.Thread.Sleep(10)
                Form1.WaitertimeC(2)
                CANWriteLog(Form1.AddressCAN & "84F57200500000000")
                Threading.Thread.Sleep(10)
                Form1.WaitertimeC(2)
                Form1.seeTime(False)
            Loop Until Me.NValidError.Text <> "" Or Form1.TimePassed > 5
            ' On timeout the grid fill is skipped and only the cleanup at EndDiagnose runs.
            If Form1.TimePassed > 5 Then GoTo EndDiagnose
            ' The progress bar range is the count of valid entries reported by the device.
            Form1.ProgressBarManage("start", Me.NValidError.Text, 2)
            ' With NErrors at "0" no entry is requested, and GridFormat_Diagnostic shows only rows
            ' already counted in Ntimedone.
            If Me.NErrors.Text <> "0" Then
                CANWriteLog(Form1.AddressCAN & "82B50200001010000")
                Form1.WaitertimeC(3)
                Form1.OPcode = 0
                ' Each pass sends one request and waits; DiagnosticRead writes the reply's OPcode
                ' to Form1.OPcode. The loop ends when Ntimedone equals the NValidError count (the
                ' text is converted for the comparison), when dowhileOK passes 10, or when
                ' waitmaxtime hits 79. Example: NValidError "4" with four OPcode 3 replies ends
                ' after the fourth entry, with Ntimedone = 4.
                Do Until dowhileOK > 10 Or Form1.Ntimedone = Me.NValidError.Text
                    If waitmaxtime = 79 Then Exit Do
                    Form1.ProgressBarManage("add", Nothing, 2)
                    CANWriteLog(Form1.AddressCAN & "84F57200200000000")
                    Form1.WaitertimeC(3)
                    ' OPcode 0, 1, 2, 5 and 6 lead to no read; each only adds to dowhileOK.
                    If Form1.OPcode = 0 Then
                        dowhileOK = dowhileOK + 1
                    ElseIf Form1.OPcode = 1 Then
                        dowhileOK = dowhileOK + 1
                    ElseIf Form1.OPcode = 2 Then
                        dowhileOK = dowhileOK + 1
                    ElseIf Form1.OPcode = 3 Then
                        ' OPcode 3 leads to an entry read: a batch of seven frames is resent until
                        ' ReadPass turns True or TimePassed goes over 2, a shorter limit than the
                        ' other loops here.
                        Form1.seeTime(True)
                        Do
                            CANWriteLog(Form1.AddressCAN & "84B58200100000000")
                            Threading.Thread.Sleep(10)
                            Form1.WaitertimeC(1)
                            CANWriteLog(Form1.AddressCAN & "84B58200200000000")
                            Threading.Thread.Sleep(10)
                            Form1.WaitertimeC(1)
                            CANWriteLog(Form1.AddressCAN & "84B58200300000000")
                            Threading.Thread.Sleep(10)
                            Form1.WaitertimeC(1)
                            CANWriteLog(Form1.AddressCAN & "84B58200400000000")
                            Threading.Thread.Sleep(10)
                            Form1.WaitertimeC(1)
                            CANWriteLog(Form1.AddressCAN & "84B58200500000000")
                            Threading.Thread.Sleep(10)
                            Form1.WaitertimeC(1)
                            CANWriteLog(Form1.AddressCAN & "84B58200600000000")
                            Threading.Thread.Sleep(10)
                            Form1.WaitertimeC(1)
                            CANWriteLog(Form1.AddressCAN & "84B58200700000000")
                            Threading.Thread.Sleep(10)
                            Form1.WaitertimeC(1)
                            Form1.seeTime(False)
                        Loop Until Form1.ReadPass = True Or Form1.TimePassed > 2
                        ' TimeOutElapsed is passed True only when the entry read failed.
                        Form1.TimeOutElapsed(Not Form1.ReadPass, "")
                        ' A failed entry read aborts the whole run and skips the grid fill.
                        If Form1.ReadPass = False Then GoTo EndDiagnose
                        ' ReadPass is cleared so the next entry's loop waits for a fresh reply
                        ' instead of ending at once.
                        Form1.ReadPass = False
                        ' Moving Ntimedone on makes DiagnosticRead write the next entry's fields
                        ' into the next GridBuffer row.
                        Form1.Ntimedone = Form1.Ntimedone + 1
                        ' After each entry another fixed frame is sent before the next request.
                        DataManagement.CANWriteLog(Form1.AddressCAN & "82B502000FF010000")
                        Form1.WaitertimeC(3)
                        ' Clearing firsTimeHere means a later OPcode 4 reply in this run adds to
                        ' dowhileOK instead of reading again.
                        Form1.firsTimeHere = False
                        ' Only OPcode 3 entries count toward the 79 cap; an entry read under
                        ' OPcode 4 does not.
                        waitmaxtime = waitmaxtime + 1
                    ElseIf Form1.OPcode = 4 Then
                        ' OPcode 4 reads an entry only if none has been read yet in this run.
                        ' Otherwise the pass counts as a reply that brings no entry.
                        If Form1.firsTimeHere = True Then
                            Form1.firsTimeHere = False
                            ' Same seven frames as for OPcode 3, but with WaitertimeC(3), no sleep
                            ' between sends and a limit of 5 instead of 2.
                            Form1.seeTime(True)
                            Do
                                CANWriteLog(Form1.AddressCAN & "84B58200100000000")
                                Form1.WaitertimeC(3)
                                CANWriteLog(Form1.AddressCAN & "84B58200200000000")
                                Form1.WaitertimeC(3)
                                CANWriteLog(Form1.AddressCAN & "84B58200300000000")
                                Form1.WaitertimeC(3)
                                CANWriteLog(Form1.AddressCAN & "84B58200400000000")
                                Form1.WaitertimeC(3)
                                CANWriteLog(Form1.AddressCAN & "84B58200500000000")
                                Form1.WaitertimeC(3)
                                CANWriteLog(Form1.AddressCAN & "84B58200600000000")
                                Form1.WaitertimeC(3)
                                CANWriteLog(Form1.AddressCAN & "84B58200700000000")
                                Form1.WaitertimeC(3)
                                Form1.seeTime(False)
                            Loop Until Form1.ReadPass = True Or Form1.TimePassed > 5
                            Form1.TimeOutElapsed(Not Form1.ReadPass, "")
                            If Form1.ReadPass = False Then GoTo EndDiagnose
                            Form1.ReadPass = False
                            Form1.Ntimedone = Form1.Ntimedone + 1
                        Else
                            dowhileOK = dowhileOK + 1
                        End If
                    ElseIf Form1.OPcode = 5 Then
                        dowhileOK = dowhileOK + 1
                    ElseIf Form1.OPcode = 6 Then
                        dowhileOK = dowhileOK + 1
                    End If
                Loop
            End If
            dowhileOK = Nothing
            waitmaxtime = Nothing
        ElseIf Form1.ConnModbus = True Then
' Target of every Modbus retry. Each jump restarts the whole exchange from the first request with
' Ntimedone back at 0, so entries are rewritten from row 0, while dowhileOK and waitmaxtime keep
' their counts.
next_Error_modb:
            Do
                Form1.Ntimedone = 0
                ' DiagnoModbus and LongModbusMessage stay True through the Modbus exchange and are
                ' cleared after the outer loop.
                Form1.DiagnoModbus = True
                ' Each stage below follows the same pattern: NErrorModbus is set to a stage
                ' number, DiagnoseOK is cleared, and the request is resent until DiagnoseOK is set
                ' True outside this method or TimePassed goes over 5.
                Form1.DiagnoseOK = False
                Form1.NErrorModbus = 1
                Form1.LongModbusMessage = True
                Form1.seeTime(True)
                Do
                    ' The request text is the device's hex address plus a fixed request, passed
                    ' through ModbusWriteCRCalc before ModbusWriteLog sends it.
                    ModbusWriteLog(ModbusWriteCRCalc(Form1.AddressHex & "0400670008"))
                    ' Readingwait is added to every sleep in this branch, so the pause grows with
                    ' each retry.
                    Threading.Thread.Sleep(100 + Readingwait)
                    Form1.WaitertimeC(3)
                    Form1.seeTime(False)
                Loop Until Form1.DiagnoseOK Or Form1.TimePassed > 5
                ' A failed stage retries the whole exchange while ReadTried is below 8, adding 25
                ' to Readingwait each time; neither counter is reset in this method. Example:
                ' after three retries every sleep here is 75 ms longer than on the first attempt.
                ' Once ReadTried reaches 8, a failure calls TimeOutElapsed with True and the later
                ' stages are skipped.
                If Form1.DiagnoseOK = False And ReadTried < 8 Then
                    Readingwait = Readingwait + 25
                    ReadTried = ReadTried + 1
                    GoTo next_Error_modb
                Else
                    Form1.TimeOutElapsed(Not Form1.DiagnoseOK, "")
                    If Form1.DiagnoseOK = True Then
                        Form1.DiagnoseOK = False
                        Form1.NErrorModbus = 2
                        Form1.seeTime(True)
                        Do
                            ModbusWriteLog(ModbusWriteCRCalc(Form1.AddressHex & "0400230008"))
                            Threading.Thread.Sleep(50 + Readingwait)
                            Form1.WaitertimeC(1)
                            Form1.seeTime(False)
                        Loop Until Form1.DiagnoseOK Or Form1.TimePassed > 5
                        If Form1.DiagnoseOK = False And ReadTried < 8 Then
                            Readingwait = Readingwait + 25
                            ReadTried = ReadTried + 1
                            GoTo next_Error_modb
                        Else
                            Form1.TimeOutElapsed(Not Form1.DiagnoseOK, "")
                            If Form1.DiagnoseOK = True Then
                                Form1.DiagnoseOK = False
                                If Me.NValidError.Text <> "" Then
                                    ' The count may arrive as hex text; HexMessageToDecimal turns
                                    ' it into a number so the progress bar and the loop condition
                                    ' below can use it.
                                    If Not IsNumeric(Me.NValidError.Text) Then
                                        Me.NValidError.Text = DataConvert.HexMessageToDecimal(Me.NValidError.Text, CStr(2), "", "none")
                                    End If
                                    Form1.ProgressBarManage("start", Me.NValidError.Text, 2)
                                Else
                                    ' Without a count the progress bar falls back to the 79-entry
                                    ' maximum.
                                    Form1.ProgressBarManage("start", 79, 2)
                                End If
                                ' A zero or missing error count is reported as a communication
                                ' error and no entries are read.
                                If Me.NErrors.Text = "0" Or Me.NErrors.Text = "" Then
                                    MsgBox("Error message:" & vbCrLf & "Comunication error.", MsgBoxStyle.Critical, "")
                                Else
                                    Form1.NErrorModbus = 5
                                    Form1.seeTime(True)
                                    Do
                                        ' This request comes before the first entry read, and its
                                        ' reply must set DiagnoseOK before the read loop starts.
                                        ModbusWriteLog(ModbusWriteCRCalc(Form1.AddressHex & "0600020101"))
                                        Threading.Thread.Sleep(100 + Readingwait)
                                        Form1.WaitertimeC(1)
                                        Form1.seeTime(False)
                                    Loop Until Form1.DiagnoseOK Or Form1.TimePassed > 5
                                    If Form1.DiagnoseOK = False And ReadTried < 8 Then
                                        Readingwait = Readingwait + 25
                                        ReadTried = ReadTried + 1
                                        GoTo next_Error_modb
                                    Else
                                        Form1.TimeOutElapsed(Not Form1.DiagnoseOK, "")
                                        If Form1.DiagnoseOK = True Then
                                            Form1.DiagnoseOK = False
                                            ' Ends when dowhileOK passes 10 or once waitmaxtime
                                            ' reaches the count in NValidError; AndAlso keeps an
                                            ' empty NValidError out of the numeric comparison.
                                            ' Example: NValidError "2" ends the loop after the
                                            ' second OPcode 3 entry, since waitmaxtime is then 2.
                                            Do Until dowhileOK > 10 Or (Me.NValidError.Text <> "" AndAlso waitmaxtime >= Me.NValidError.Text)
                                                ' Unread bytes on the port are dropped before each
                                                ' request so an earlier reply is not taken as the
                                                ' answer to this one.
                                                Form1.ModbusPort.DiscardInBuffer()
                                                If waitmaxtime = 79 Then Exit Do
                                                Form1.NErrorModbus = 3
                                                Form1.seeTime(True)
                                                Do
                                                    ModbusWriteLog(ModbusWriteCRCalc(Form1.AddressHex & "04002E0002"))
                                                    Threading.Thread.Sleep(120 + Readingwait)
                                                    Form1.WaitertimeC(1)
                                                    Form1.seeTime(False)
                                                Loop Until Form1.DiagnoseOK Or Form1.TimePassed > 5
                                                If Form1.DiagnoseOK = False And ReadTried < 8 Then
                                                    Readingwait = Readingwait + 25
                                                    ReadTried = ReadTried + 1
                                                    GoTo next_Error_modb
                                                Else
                                                    Form1.TimeOutElapsed(Not Form1.DiagnoseOK, "")
                                                    ' After the retries run out, a failed stage ends
                                                    ' only the read loop; the collected rows are still
                                                    ' shown.
                                                    If Form1.DiagnoseOK = False Then Exit Do
                                                    Form1.DiagnoseOK = False
                                                    ' As in the CAN branch, OPcode 0, 1, 2, 5 and 6 only
                                                    ' add to dowhileOK.
                                                    If Form1.OPcode = 0 Then
                                                        dowhileOK = dowhileOK + 1

                                                    ElseIf Form1.OPcode = 1 Then
                                                        dowhileOK = dowhileOK + 1
                                                    ElseIf Form1.OPcode = 2 Then
                                                        dowhileOK = dowhileOK + 1
                                                    ElseIf Form1.OPcode = 3 Then
                                                        ' For OPcode 3, stage 4 reads the entry,
                                                        ' DiagnoCounter and Ntimedone advance, and a stage 5
                                                        ' write follows before the next request.
                                                        Form1.NErrorModbus = 4
                                                        Form1.ProgressBarManage("add", Me.NValidError.Text, 2)
                                                        Form1.seeTime(True)
                                                        Do
                                                            ' TimeTot is emptied before each entry request
                                                            ' because the TimeStampHDH and TimeStampSDH handlers
                                                            ' append to it.
                                                            Form1.TimeTot = ""
                                                            ModbusWriteLog(ModbusWriteCRCalc(Form1.AddressHex & "0400270010"))
                                                            Threading.Thread.Sleep(100 + Readingwait)
                                                            Form1.WaitertimeC(1)
                                                            Form1.seeTime(False)
                                                        Loop Until Form1.DiagnoseOK Or Form1.TimePassed > 5
                                                        If Form1.DiagnoseOK = False And ReadTried < 8 Then
                                                            Readingwait = Readingwait + 25
                                                            ReadTried = ReadTried + 1
                                                            GoTo next_Error_modb
                                                        Else
                                                            Form1.TimeOutElapsed(Not Form1.DiagnoseOK, "")
                                                            If Form1.DiagnoseOK = False Then Exit Do
                                                            Form1.DiagnoseOK = False
                                                            ' Ntimedone moves to the next GridBuffer row only
                                                            ' after the entry's reply, so all of this entry's
                                                            ' fields land in one row.
                                                            Form1.DiagnoCounter = 1 + Form1.DiagnoCounter
                                                            Form1.Ntimedone = Form1.Ntimedone + 1
                                                            Form1.NErrorModbus = 5
                                                            Form1.seeTime(True)
                                                            Do
                                                                ModbusWriteLog(ModbusWriteCRCalc(Form1.AddressHex & "06000201FF"))
                                                                Threading.Thread.Sleep(100 + Readingwait)
                                                                Form1.WaitertimeC(1)
                                                                Form1.seeTime(False)
                                                            Loop Until Form1.DiagnoseOK Or Form1.TimePassed > 5
                                                            If Form1.DiagnoseOK = False And ReadTried < 8 Then
                                                                Readingwait = Readingwait + 25
                                                                ReadTried = ReadTried + 1
                                                                GoTo next_Error_modb
                                                            Else
                                                                Form1.TimeOutElapsed(Not Form1.DiagnoseOK, "")
                                                                If Form1.DiagnoseOK = False Then Exit Do
                                                                Form1.DiagnoseOK = False
                                                                ' waitmaxtime counts completed entries for the loop
                                                                ' condition and the 79 cap; firsTimeHere is cleared
                                                                ' so a later OPcode 4 reply ends the loop instead of
                                                                ' reading again.
                                                                waitmaxtime = waitmaxtime + 1
                                                                Form1.firsTimeHere = False
                                                            End If
                                                        End If
                                                    ElseIf Form1.OPcode = 4 Then
                                                        ' OPcode 4 reads one entry only on the first such
                                                        ' reply of a run, without the stage 5 write or the
                                                        ' waitmaxtime step of OPcode 3; unlike the CAN
                                                        ' branch, any later OPcode 4 reply ends the read
                                                        ' loop.
                                                        If Form1.firsTimeHere = True Then
                                                            Form1.NErrorModbus = 4
                                                            Form1.seeTime(True)
                                                            Do
                                                                ModbusWriteLog(ModbusWriteCRCalc(Form1.AddressHex & "0400270010"))
                                                                Threading.Thread.Sleep(100 + Readingwait)
                                                                Form1.WaitertimeC(1)
                                                                Form1.seeTime(False)
                                                            Loop Until Form1.DiagnoseOK Or Form1.TimePassed > 5
                                                            If Form1.DiagnoseOK = False And ReadTried < 8 Then
                                                                Readingwait = Readingwait + 25
                                                                ReadTried = ReadTried + 1
                                                                GoTo next_Error_modb
                                                            Else
                                                                Form1.TimeOutElapsed(Not Form1.DiagnoseOK, "")
                                                                If Form1.DiagnoseOK = False Then Exit Do
                                                                Form1.DiagnoseOK = False
                                                                Form1.DiagnoCounter = 1 + Form1.DiagnoCounter
                                                                Form1.Ntimedone = Form1.Ntimedone + 1
                                                                Form1.NErrorModbus = 5
                                                                Form1.firsTimeHere = False
                                                            End If
                                                        Else
                                                            Exit Do
                                                        End If
                                                    ElseIf Form1.OPcode = 5 Then
                                                        dowhileOK = dowhileOK + 1
                                                    ElseIf Form1.OPcode = 6 Then
                                                        dowhileOK = dowhileOK + 1
                                                    End If
                                                End If
                                            Loop
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If
                ' The outer Do runs once; repeats come only from GoTo next_Error_modb, which
                ' re-enters it at the top.
                Exit Do
            Loop
            ' Reached on every path out of the Modbus branch, since its jumps only go back to
            ' next_Error_modb, so the Modbus-mode flags are always cleared.
            Form1.LongModbusMessage = False
            dowhileOK = Nothing
            waitmaxtime = Nothing
            Form1.DiagnoModbus = False
        End If
        ' Fills the grid from the Ntimedone rows collected; CAN timeouts jump past it.
        GridFormat_Diagnostic()
EndDiagnose:
        ' Runs on every exit: ends the progress bar, clears DiagnoCounter and DiagnoseOn, and sets
        ' firsTimeHere back to True so the first OPcode 4 reply of the next run reads an entry.
        Form1.ProgressBarManage("end", Nothing, 2)
        Form1.DiagnoCounter = Nothing
        Form1.DiagnoseOn = False
        Form1.firsTimeHere = True
    End Sub
    ''' <summary>
    ''' Decodes a packed time value. The upper bits (mask FFC0, shifted right 6) hold hours or
    ''' milliseconds, and the low 6 bits hold minutes or seconds, depending on the sender's name.
    ''' HMin and MsS build the live TimeStamp label through Form1.TimeTot, while TimeStampHDH and
    ''' TimeStampSDH build an entry's timestamp in GridBuffer column 1, so the hour part must arrive
    ''' before the seconds part.
    ''' </summary>
    Sub TimeStampFormat(ByVal sender As Object, ByVal value As String)
        Dim Cvalue As Integer = 0
        If Form1.ConnCAN = True Then
            ' CAN gives the four bytes in the opposite order, so the hex pairs are reversed:
            ' "CF020000" becomes "000002CF". The value needs at least 8 characters.
            value = value(6) & value(7) & value(4) & value(5) & value(2) & value(3) & value(0) & value(1)
            ' "&H0" is prefixed so CLng reads the text as hexadecimal; "000002CF" gives 719.
            Cvalue = CLng(Format("&H0" & value))
        ElseIf Form1.ConnModbus = True Then
            Cvalue = CLng(Format("&H0" & value))
        End If
        If sender.name = "HMin" Then
            ' Example: 719 And &HFFC0 is 704, and shifting right by 6 gives 11 hours; 719 And &H3F
            ' gives 15 minutes, shown as "h: 11, m: 15".
            Dim hh As Integer = Convert.ToInt32(Cvalue And &HFFC0)
            hh = hh >> 6
            Dim mm As Integer = Convert.ToInt32(Cvalue And &H3F)
            Form1.TimeTot = String.Format("h: {0:0#}, m: {1:0#}", hh, mm)
        ElseIf sender.name = "MsS" Then
            Dim ms As Integer = Convert.ToInt32(Cvalue And &HFFC0)
            ms = ms >> 6
            Dim ss As Integer = Convert.ToInt32(Cvalue And &H3F)
            ' The seconds part is added only after HMin has started TimeTot; the label then shows
            ' the current time followed by the device time.
            If Form1.TimeTot <> Nothing Then
                Form1.TimeTot = Form1.TimeTot & String.Format(", s: {0:0#}, ms: {1:0#}", ss, ms)
                Me.TimeStamp.Text = System.DateTime.Now & " - " & Form1.TimeTot
            End If
        End If

        'TimeStamp
        If sender.name = "TimeStampHDH" Then
            Dim hh As Integer = Convert.ToInt32(Cvalue And &HFFC0)
            hh = hh >> 6
            Dim mm As Integer = Convert.ToInt32(Cvalue And &H3F)
            Me.TimeStampHDH.Text = String.Format("h: {0:0#}, m: {1:0#}", hh, mm)
            ' TimeTot keeps its content from earlier handler calls here, which is why
            ' LoadErrorClick empties it before each entry request.
            Form1.TimeTot = Form1.TimeTot & Me.TimeStampHDH.Text
        ElseIf sender.name = "TimeStampSDH" Then
            Dim ms As Integer = Convert.ToInt32(Cvalue And &HFFC0)
            ms = ms >> 6
            Dim ss As Integer = Convert.ToInt32(Cvalue And &H3F)
            Me.TimeStampSDH.Text = String.Format(", s: {0:0#}, ms: {1:0#}", ss, ms)
            Form1.TimeTot = Form1.TimeTot & Me.TimeStampSDH.Text
            ' The grid text is built from both labels, so TimeStampHDH must already have been
            ' handled for this entry; the result goes into the current Ntimedone row.
            Form1.TimeStampDh = Me.TimeStampHDH.Text & Me.TimeStampSDH.Text
            Form1.GridBuffer(Form1.Ntimedone, 1) = Form1.TimeStampDh
        End If
    End Sub

    ''' <summary>
    ''' Stores one reply field, chosen by the sender's name, in a label, in Form1 or in GridBuffer
    ''' row Ntimedone. Overflow fields are added to values stored earlier, so the base value must
    ''' arrive first: NStartDH before StartOverFlDH, and the timestamp before HiResDH and
    ''' HourOverFlDH.
    ''' </summary>
    Sub DiagnosticRead(ByVal sender As Object, ByVal value As String)
        Dim bufferSumdiv As Integer = Nothing
        ' An empty reply still moves Ntimedone on, so it uses a GridBuffer row and counts toward
        ' the total that LoadErrorClick waits for.
        If value = "" Then
            Form1.Ntimedone = Form1.Ntimedone + 1
            Exit Sub
        End If
        ' Zeroing all four bytes keeps bytes from an earlier call out of the OPCode and NErrors
        ' results, which set only one or two bytes before reading UIntv.
        ParameterLibrary.Data_Conv.Bytev0 = 0
        ParameterLibrary.Data_Conv.Bytev1 = 0
        ParameterLibrary.Data_Conv.Bytev2 = 0
        ParameterLibrary.Data_Conv.Bytev3 = 0
        If sender.name = "nstartsV" Then
            If Form1.ConnCAN = True Then
                DNStarts.Text = value
                Form1.Nstart.Text = value
            ElseIf Form1.ConnModbus = True Then
                DNStarts.Text = value
                Form1.Nstart.Text = value
            End If
        ElseIf sender.name = "Nstarts" Then
            If Form1.ConnCAN = True Then
                Form1.Nstart.Text = value
            ElseIf Form1.ConnModbus = True Then
                ' Modbus gives the count as four hex digits; the last pair goes into Bytev0 and
                ' the first into Bytev1 before the value is read back as UShortv.
                ParameterLibrary.Data_Conv.Bytev0 = CByte("&H" & value(2) & value(3))
                ParameterLibrary.Data_Conv.Bytev1 = CByte("&H" & value(0) & value(1))
                value = CStr(ParameterLibrary.Data_Conv.UShortv)
                Form1.Nstart.Text = value
            End If
        ElseIf sender.name = "HiRes" Then
            If Form1.ConnCAN = True Then
                HiRes.Text = value
                ' The HiRes value is appended to the timestamp built by TimeStampFormat.
                TimeStamp.Text = TimeStamp.Text & ", " & value
            ElseIf Form1.ConnModbus = True Then
                HiRes.Text = value
                TimeStamp.Text = TimeStamp.Text & ", " & value
            End If
        ElseIf sender.name = "StOverf" Then
            If Form1.ConnCAN = True Then
                StOverf.Text = value
                If value <> "0" Then
                    ' A non-zero overflow is added to the start count already shown: DNStarts
                    ' "1200" with value "3" becomes "1203".
                    bufferSumdiv = Convert.ToInt64(DNStarts.Text)
                    bufferSumdiv = bufferSumdiv + Convert.ToInt64((value))
                    DNStarts.Text = bufferSumdiv
                End If
            ElseIf Form1.ConnModbus = True Then
                StOverf.Text = value
                If value <> "0" Then
                    bufferSumdiv = Convert.ToInt64(DNStarts.Text)
                    bufferSumdiv = bufferSumdiv + Convert.ToInt64((value))
                    DNStarts.Text = bufferSumdiv
                End If
            End If
        ElseIf sender.name = "Hoverf" Then
            Dim lastdigit As String = Nothing
            Dim secondlast3digit As String = Nothing
            Dim firstlast3digit As String = Nothing
            Dim bufferDiv As String = Nothing
            If Form1.ConnCAN = True Then
                Hoverf.Text = value
                If value <> "0" Then
                    ' Adds the overflow to the number taken from positions 25 to 27 of
                    ' TimeStamp.Text and splices the sum back in, padding a one-digit sum with a
                    ' zero. The positions depend on the length of the current-time prefix that
                    ' TimeStampFormat writes.
                    lastdigit = Microsoft.VisualBasic.Mid(TimeStamp.Text, 28, TimeStamp.Text.Length - 27)
                    firstlast3digit = Microsoft.VisualBasic.Mid(TimeStamp.Text, 1, 25)
                    secondlast3digit = Microsoft.VisualBasic.Mid(TimeStamp.Text, 25, 3)
                    bufferDiv = CStr(Convert.ToInt64(secondlast3digit) + Convert.ToInt64(value))
                    If bufferDiv.Length = 1 Then
                        bufferDiv = "0" & bufferDiv
                    End If
                    TimeStamp.Text = firstlast3digit & bufferDiv & lastdigit
                End If
            ElseIf Form1.ConnModbus = True Then
                Hoverf.Text = value
                If value <> "0" Then
                    lastdigit = Microsoft.VisualBasic.Mid(TimeStamp.Text, 28, TimeStamp.Text.Length - 27)
                    firstlast3digit = Microsoft.VisualBasic.Mid(TimeStamp.Text, 1, 25)
                    secondlast3digit = Microsoft.VisualBasic.Mid(TimeStamp.Text, 25, 3)
                    bufferDiv = CStr(Convert.ToInt64(secondlast3digit) + Convert.ToInt64(value))
                    If bufferDiv.Length = 1 Then
                        bufferDiv = "0" & bufferDiv
                    End If
                    TimeStamp.Text = firstlast3digit & bufferDiv & lastdigit
                End If
            End If
        ElseIf sender.name = "NValidError" Then
            If Form1.ConnCAN = True Then
                ' For Modbus this may be hex text; LoadErrorClick converts it when it is not
                ' numeric.
                NValidError.Text = value
            ElseIf Form1.ConnModbus = True Then
                NValidError.Text = value
            End If
        ElseIf sender.name = "NErrors" Then
            If Form1.ConnCAN = True Then
                NErrors.Text = value
            ElseIf Form1.ConnModbus = True Then
                ' Same byte order as for Nstarts, but read back as UIntv.
                ParameterLibrary.Data_Conv.Bytev0 = CByte("&H" & value(2) & value(3))
                ParameterLibrary.Data_Conv.Bytev1 = CByte("&H" & value(0) & value(1))
                value = CStr(ParameterLibrary.Data_Conv.UIntv)
                NErrors.Text = value
            End If
        ElseIf sender.name = "OPCode" Then
            If Form1.ConnCAN = True Then
                OPCode.Text = value
                ' LoadErrorClick's read loop branches on Form1.OPcode after each request.
                Form1.OPcode = value
            ElseIf Form1.ConnModbus = True Then
                ' Only the first hex pair is used; the other bytes keep the zeros set above.
                ParameterLibrary.Data_Conv.Bytev0 = CByte("&H" & value(0) & value(1))
                value = CStr(ParameterLibrary.Data_Conv.UIntv)
                OPCode.Text = value
                Form1.OPcode = value
            End If
        ElseIf sender.name = "StartOverFlDH" Then
            If Form1.ConnCAN = True Then
                StartOverFlDH.Text = value
                If value <> "0" Then
                    ' The overflow is added to the start count that NStartDH stored in column 2 of
                    ' the same row.
                    bufferSumdiv = Convert.ToInt64(Form1.GridBuffer(Form1.Ntimedone, 2))
                    bufferSumdiv = bufferSumdiv + Convert.ToInt64((value))
                    Form1.GridBuffer(Form1.Ntimedone, 2) = bufferSumdiv
                End If
            ElseIf Form1.ConnModbus = True Then
                StartOverFlDH.Text = value
                If value <> "0" Then
                    bufferSumdiv = Convert.ToInt64(Form1.GridBuffer(Form1.Ntimedone, 2))
                    bufferSumdiv = bufferSumdiv + Convert.ToInt64((value))
                    Form1.GridBuffer(Form1.Ntimedone, 2) = bufferSumdiv
                End If
            End If
        ElseIf sender.name = "ErrorCodeDH" Then
            If Form1.ConnCAN = True Then
                ErrorCodeDH.Text = value
                ' Column 0 holds the error code that a grid click passes to ErrorTranslate.
                Form1.GridBuffer(Form1.Ntimedone, 0) = value
            ElseIf Form1.ConnModbus = True Then
                ErrorCodeDH.Text = value
                Form1.GridBuffer(Form1.Ntimedone, 0) = value
            End If

        ElseIf sender.name = "HiResDH" Then
            If Form1.ConnCAN = True Then
                HiResDH.Text = value
                ' CAN appends only when column 1 already holds a timestamp whose third-last
                ' character is not a comma, so a value is not added after an existing
                ' one-character ", x" suffix.
                If Form1.GridBuffer(Form1.Ntimedone, 1) IsNot Nothing Then
                    Dim bufferStrg As String = Form1.GridBuffer(Form1.Ntimedone, 1)
                    If bufferStrg(bufferStrg.Length - 3) = "," Then
                    Else
                        Form1.GridBuffer(Form1.Ntimedone, 1) = bufferStrg & ", " & value
                    End If
                End If
            ElseIf Form1.ConnModbus = True Then
                HiResDH.Text = value
                ' Modbus appends without those checks.
                Dim bufferStrg As String = Form1.GridBuffer(Form1.Ntimedone, 1)
                Form1.GridBuffer(Form1.Ntimedone, 1) = bufferStrg & ", " & value
            End If
        ElseIf sender.name = "HourOverFlDH" Then
            If Form1.ConnCAN = True Then
                HourOverFlDH.Text = value
                If value <> "0" Then
                    ' Column 1 starts with "h: HH", so Mid from position 3 for 3 characters reads
                    ' the hours with a leading space. Example: "h: 11, m: 15, ..." with overflow 2
                    ' gives 13, and the text is rebuilt as "h: " & "13" & ", m: 15, ...".
                    bufferSumdiv = Convert.ToInt64(Microsoft.VisualBasic.Mid(Form1.GridBuffer(Form1.Ntimedone, 1), 3, 3))
                    bufferSumdiv = bufferSumdiv + Convert.ToInt64((value))
                    Form1.GridBuffer(Form1.Ntimedone, 1) = Microsoft.VisualBasic.Mid(Form1.GridBuffer(Form1.Ntimedone, 1), 1, 3) & String.Format("{0:0#}", bufferSumdiv) & Microsoft.VisualBasic.Mid(Form1.GridBuffer(Form1.Ntimedone, 1), 6)
                End If
            ElseIf Form1.ConnModbus = True Then
                HourOverFlDH.Text = value
                If value <> "0" Then
                    bufferSumdiv = Convert.ToInt64(Microsoft.VisualBasic.Mid(Form1.GridBuffer(Form1.Ntimedone, 1), 3, 3))
                    bufferSumdiv = bufferSumdiv + Convert.ToInt64((value))
                    Form1.GridBuffer(Form1.Ntimedone, 1) = Microsoft.VisualBasic.Mid(Form1.GridBuffer(Form1.Ntimedone, 1), 1, 3) & String.Format("{0:0#}", bufferSumdiv) & Microsoft.VisualBasic.Mid(Form1.GridBuffer(Form1.Ntimedone, 1), 6)
                End If
            End If
        ElseIf sender.name = "NStartDH" Then
            If Form1.ConnCAN = True Then
                NStartDH.Text = value
                ' Sets the base start count; a later StartOverFlDH for this row adds to it.
                Form1.GridBuffer(Form1.Ntimedone, 2) = value
            ElseIf Form1.ConnModbus = True Then
                NStartDH.Text = value
                Form1.GridBuffer(Form1.Ntimedone, 2) = value
            End If

        End If
    End Sub
    ''' <summary>
    ''' Adds GridBuffer rows 0 to Ntimedone - 1 to the grid newest first, with a 1-based row number
    ''' in the last column. Nothing is added while the panel is hidden or when Ntimedone is 0.
    ''' Example: Ntimedone 3 adds rows numbered 3, 2, 1.
    ''' </summary>
    Sub GridFormat_Diagnostic()
        If Me.Visible = True Then
            Dim BufferStat As String = "", kk As Integer = Nothing
            kk = Form1.Ntimedone - 1
            For gg = 0 To kk
                BufferStat = BufferStat & vbCrLf & Form1.GridBuffer(kk - gg, 0) & "/" & Form1.GridBuffer(kk - gg, 1) & "/" & Form1.GridBuffer(kk - gg, 2)
                ' A row with an empty field is still shown unless kk is 79, that is, unless 80
                ' rows were collected; in that case incomplete rows are left out.
                If Form1.GridBuffer(kk - gg, 0) = "" Or Form1.GridBuffer(kk - gg, 1) = "" Or Form1.GridBuffer(kk - gg, 2) = "" Then
                    If kk <> 79 Then
                        DiagnoseGrid.Rows.Add(Form1.GridBuffer(kk - gg, 0), Form1.GridBuffer(kk - gg, 1), Form1.GridBuffer(kk - gg, 2), (kk - gg) + 1)
                    End If
                Else
                    DiagnoseGrid.Rows.Add(Form1.GridBuffer(kk - gg, 0), Form1.GridBuffer(kk - gg, 1), Form1.GridBuffer(kk - gg, 2), (kk - gg) + 1)
                End If
            Next
        End If
    End Sub

    Private Sub DiagnoseGrid_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles DiagnoseGrid.CellClick
        ' Clicks on the header row (index -1) are ignored.
        If e.RowIndex <> -1 Then
            Dim dataGridViewRow As DataGridViewRow = Me.DiagnoseGrid.Rows(e.RowIndex)
            Errorviewer.Visible = True
            ' Column 0 of the clicked row is the error code taken from GridBuffer column 0.
            ErrorTranslate(dataGridViewRow.Cells(0).Value, "diagnose")
        End If
    End Sub

End Class
