' Runs node configuration and bus scans over either a CAN or a Modbus serial link, along with the
' progress bars, waits, port list and serial receive handling those commands rely on. Address and
' baud-rate changes send a fixed series of frames one phase at a time. Each phase is repeated
' until AddressAssOkPhase or BaudAssOkPhase turns true or a TimePassed cutoff is reached, and the
' phase counter is left at zero afterwards. The searches probe IDs 1 to 127 in turn, then report
' the non-zero entries gathered in AddressArchives and empty it. WaitertimeC and WaitertimeD pump
' UI messages while they wait, so the display routines that Allport_DataReceived queues with
' BeginInvoke can run on the UI thread between sends.
Imports System.ComponentModel
Imports System.IO.Ports
Imports System.Threading


Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ' ReadAll
    ' Search
    ' Change Baudrate
    ' Change Address ID

    Private Sub SendNewAddr_Click(sender As Object, e As EventArgs) Handles SendNewAddr.Click
        ' NewAddressAssigned is cleared first, so a true value left from an earlier run cannot end
        ' the outer loop before anything is sent.
        NewAddressAssigned = False

        ' Nothing is sent while a full read or a file load is in progress, but the phase counter
        ' and AddressAssigning are still reset at the end of the method.
        If Not (ReadAllOn Or IsLoadingfile) Then
            Try
                ' If this assignment throws, the message is shown and the method returns at once,
                ' which also skips the final resets of ChangeAddrPhaseCAN and AddressAssigning.
                Data_Conv.Intv = NewAddressValue.Text
            Catch ex As Exception
                MsgBox("Error message:" & vbCrLf & ex.Message, MsgBoxStyle.Exclamation)
                Exit Sub
            End Try
            AddressNewSetted = Data_Conv.Intv
            Dim stringbyte As String = ""
            ' This builds eight hex digits in Bytev0 to Bytev3 order. Each branch below rebuilds
            ' stringbyte before using it; the CAN branch uses this same order and the Modbus
            ' branch swaps the bytes.
            stringbyte = Data_Conv.Bytev0.ToString("X2")
            stringbyte = stringbyte + Data_Conv.Bytev1.ToString("X2")
            stringbyte = stringbyte + Data_Conv.Bytev2.ToString("X2")
            stringbyte = stringbyte + Data_Conv.Bytev3.ToString("X2")
            ' CAN takes priority, so the Modbus branch runs only when ConnCAN is false. If neither
            ' connection is set, nothing is sent.
            If ConnCAN Then
                stringbyte = System.String.Format("{0:X2}{1:X2}{2:X2}{3:X2}", Data_Conv.Bytev0, Data_Conv.Bytev1, Data_Conv.Bytev2, Data_Conv.Bytev3)
                'Assegno il nuovo indirizzo hex al nodo
                Dim AssignAddrString As String = AddressCAN + "823172000" + stringbyte
                'Scrivo in memoria permanente il nuovo indirizzo
                Dim ChngAddrString As String = AddressCAN + "82B1620000B000000"
                'Eseguo il comando di reset
                Dim ResetString As String = AddressCAN + "82B152000AD0C0000"
                'Ottengo il nuovo indirizzo hex
                Dim ResetNewAddrString As String = AddressCAN + "8430D200000000000"
                'Assegno il nuovo indirizzo ricevuto dal bus di sistema al nodo
                Dim ProporNewIDString As String = AddressCAN + "84317200000000000"
                'Scrivo in memoria permanente il nuovo indirizzo ricevuto dal bus di sistema
                Dim WriteNewIDString As String = AddressCAN + "84B16200000000000"
                'Eseguo il reset del nuovo indirizzo ricevuto dal bus di sistema
                Dim ResetNewIDString As String = AddressCAN + "84B15200000000000"
                AddressAssigning = True
                ' seeTime(True) is called once, before the outer loop, and after that only
                ' seeTime(False) is called. Every exit test reads TimePassed, so all cutoffs below
                ' are measured from this point.
                seeTime(True)
                ' Each pass runs the block that matches ChangeAddrPhaseCAN. This method never
                ' advances that counter and never sets AddressAssOkPhase or NewAddressAssigned to
                ' true, so progress depends on them changing while WaitertimeC pumps messages. A
                ' phase of 4, 5, 6 or a negative value matches no block.
                Do
                    '**************************************************************************
                    '**********ASSEGNO NUOVO INDIRIZZO AL NODO BUS SELEZIONATO*****************
                    '**************************************************************************
                    If ChangeAddrPhaseCAN = 0 Or ChangeAddrPhaseCAN > 6 Then
                        Do
                            ' The frame is resent on every pass, about every 30 ms plus message
                            ' handling, until the flag turns true or TimePassed reaches 3.
                            CANWriteLog(AssignAddrString)
                            WaitertimeC(3)
                            seeTime(False)
                        Loop Until AddressAssOkPhase Or TimePassed >= 3
                        ' The flag is cleared after each phase, so the next phase waits for a
                        ' fresh true rather than reusing this one.
                        AddressAssOkPhase = False
                    End If
                    '**************************************************************************
                    '**********SCRIVO IN MEMORIA PERMANENTE NUOVO INDIRIZZO******************
                    '**************************************************************************
                    If ChangeAddrPhaseCAN = 1 Then
                        ' The cutoffs 3, 6, 9 and 12 rise phase by phase on the same timer, so a
                        ' phase entered late gets less time. For example, reaching phase 2 at
                        ' TimePassed 7 leaves it only until 9.
                        Do
                            CANWriteLog(ChngAddrString)
                            WaitertimeC(3)
                            seeTime(False)
                        Loop Until AddressAssOkPhase Or TimePassed >= 6
                        AddressAssOkPhase = False
                    End If
                    '**************************************************************************
                    '***************ESEGUO COMANDO DI RESET***********************************
                    '**************************************************************************
                    If ChangeAddrPhaseCAN = 2 Then
                        Do
                            CANWriteLog(ResetString)
                            WaitertimeC(3)
                            seeTime(False)
                        Loop Until AddressAssOkPhase Or TimePassed >= 9
                        AddressAssOkPhase = False
                    End If
                    '**************************************************************************
                    '**********************CONTROLLO NUOVO INDIRIZZO******************
                    '**************************************************************************
                    If ChangeAddrPhaseCAN = 3 Then
                        Do
                            CANWriteLog(ResetNewAddrString)
                            WaitertimeC(3)
                            seeTime(False)

                        Loop Until AddressAssOkPhase Or TimePassed >= 12
                        AddressAssOkPhase = False
                    End If

                    ' The box is shown inside the loop, but the loop ends as soon as
                    ' NewAddressAssigned is true, so it appears once.
                    If NewAddressAssigned Then
                        MsgBox("ID address changed!")
                    End If
                    ' This keeps TimePassed moving even when no phase block matched, so the outer
                    ' cutoff of 13 can still be reached.
                    seeTime(False)
                Loop Until NewAddressAssigned Or TimePassed >= 13
                ' The timeout error is shown only when the outer loop ended without
                ' NewAddressAssigned turning true.
                TimeOutElapsed(Not NewAddressAssigned)
            Else
                If ConnModbus Then
                    Dim node As String
                    node = AddressHex

                    'Prepare Strings to send via modbus
                    'Assegno il nuovo indirizzo del nodo
                    Dim AssignAddrString As String = "01C5000204"
                    'Scrivo in memoria permanente il nuovo indirizzo hex del nodo
                    Dim ChngAddrString As String = "01C4000102"
                    'Eseguo il comando di reset
                    Dim ResetString As String = "01C2000204"
                    ' The Modbus payload swaps the bytes within each pair. With Bytev0 to Bytev3
                    ' equal to 05, 00, 00, 00, the CAN form is "05000000" and this form is
                    ' "00050000".
                    stringbyte = System.String.Format("{0:X2}{1:X2}{2:X2}{3:X2}", Data_Conv.Bytev1, Data_Conv.Bytev0, Data_Conv.Bytev3, Data_Conv.Bytev2)
                    AddressAssigning = True
                    ' The Modbus path reuses the CAN phase counter and flags, with cutoffs of 5,
                    ' 7, 9, 11 and 13.
                    seeTime(True)
                    Do
                        '**************************************************************************
                        '**********ASSEGNO NUOVO INDIRIZZO AL NODO BUS SELEZIONATO*****************
                        '**************************************************************************
                        If ChangeAddrPhaseCAN = 0 Or ChangeAddrPhaseCAN > 6 Then
                            Do
                                ' Each frame is AddressHex, then "10", then a fixed hex prefix and
                                ' payload, passed through ModbusWriteCRCalc before ModbusWriteLog.
                                ' Here the prefix held in ResetString carries the new value in
                                ' stringbyte.
                                ModbusWriteLog(ModbusWriteCRCalc(AddressHex + "10" + ResetString + stringbyte))
                                ' Each retry first sleeps 100 ms without pumping messages, then
                                ' about 30 ms more in WaitertimeC, which does pump them.
                                System.Threading.Thread.Sleep(100)
                                WaitertimeC(3)
                                seeTime(False)

                            Loop Until AddressAssOkPhase Or TimePassed >= 5
                            AddressAssOkPhase = False
                        End If
                        ' These 200 ms sleeps run on every outer pass, whatever the phase, and
                        ' block the UI thread while they last.
                        System.Threading.Thread.Sleep(200)
                        '**************************************************************************
                        '**********SCRIVO IN MEMORIA PERMANENTE NUOVO INDIRIZZO******************
                        '**************************************************************************
                        If ChangeAddrPhaseCAN = 1 Then
                            Do
                                ' Phase 1 sends the prefix held in ChngAddrString with the fixed
                                ' payload "000B".
                                ModbusWriteLog(ModbusWriteCRCalc(AddressHex + "10" + ChngAddrString + "000B"))

                                System.Threading.Thread.Sleep(100)
                                WaitertimeC(3)
                                seeTime(False)
                            Loop Until AddressAssOkPhase Or TimePassed >= 7
                            AddressAssOkPhase = False
                        End If
                        System.Threading.Thread.Sleep(200)

                        '**************************************************************************
                        '***************ESEGUO COMANDO DI RESET***********************************
                        '**************************************************************************
                        If ChangeAddrPhaseCAN = 2 Then
                            Do
                                ' Phase 2 sends the prefix held in AssignAddrString with the fixed
                                ' payload "0CAD0000".
                                ModbusWriteLog(ModbusWriteCRCalc(AddressHex + "10" + AssignAddrString + "0CAD0000"))

                                System.Threading.Thread.Sleep(100)
                                WaitertimeC(3)
                                seeTime(False)

                            Loop Until AddressAssOkPhase Or TimePassed >= 9
                            AddressAssOkPhase = False
                        End If
                        System.Threading.Thread.Sleep(200)
                        '**************************************************************************
                        '**********************CONTROLLO NUOVO INDIRIZZO******************
                        '**************************************************************************
                        If ChangeAddrPhaseCAN = 3 Then
                            Do
                                ' Phase 3 asks for the "Modbusaddress" object through OneObjSender
                                ' instead of sending a hand-built frame.
                                OneObjSender("Modbusaddress", "read", Nothing, False)
                                System.Threading.Thread.Sleep(100)
                                WaitertimeC(3)
                                seeTime(False)
                            Loop Until AddressAssOkPhase Or TimePassed >= 11
                            AddressAssOkPhase = False
                        End If
                        If NewAddressAssigned Then
                            MsgBox("ID address changed!")
                        End If
                    Loop Until NewAddressAssigned Or TimePassed >= 13
                    TimeOutElapsed(Not NewAddressAssigned)
                End If
            End If
        End If
        ' This runs on every path except the early return after a failed assignment, so the next
        ' attempt starts from phase 0.
        ChangeAddrPhaseCAN = 0
        AddressAssigning = False
    End Sub

    ''' <summary>
    ''' Follows the same phase scheme as the address change, using ChangeBaudPhaseCAN,
    ''' BaudAssOkPhase and NewBaudAssigned. This method does not clear NewBaudAssigned before
    ''' starting, so its value on entry is what the outer loop tests after the first pass. indexBaud
    ''' goes through Data_Conv.Intv unchanged and is sent as its four bytes.
    ''' </summary>
    Public Sub SendNewBaudrate(indexBaud As Integer)

        If Not (ReadAllOn Or IsLoadingfile) Then
            'Funzione che serve per cambiare baudrate al nodo selezionato
            BaudAssigning = True
            ' BaudNewSetted keeps the index as given, even when neither connection is set and
            ' nothing is sent.
            BaudNewSetted = indexBaud
            Data_Conv.Intv = indexBaud
            Dim stringbyte As String = ""
            stringbyte = Data_Conv.Bytev0.ToString("X2")
            stringbyte = stringbyte + Data_Conv.Bytev1.ToString("X2")
            stringbyte = stringbyte + Data_Conv.Bytev2.ToString("X2")
            stringbyte = stringbyte + Data_Conv.Bytev3.ToString("X2")
            ' As in the address change, CAN is tried first and the Modbus branch is reached only
            ' when ConnCAN is false.
            If ConnCAN Then
                stringbyte = System.String.Format("{0:X2}{1:X2}{2:X2}{3:X2}", Data_Conv.Bytev0, Data_Conv.Bytev1, Data_Conv.Bytev2, Data_Conv.Bytev3)
                'Assegno il baudrate al nodo bus
                Dim WriteBaudString1 As String = AddressCAN + "823172000" + stringbyte
                'Scrivo in memoria permanente il nuovo baudrate
                Dim WriteBaudString2 As String = AddressCAN + "82B1620000E000000"
                'Eseguo il comando di reset
                Dim WriteBaudString3 As String = AddressCAN + "82B152000AD0C0000"
                'Assegno il baudrate ricevuto dal bus di sistema al nodo
                Dim ProporNewBaudrateString As String = AddressCAN + "84317200000000000"
                'Scrivo in memoria permanente il baudrate ricevuto dal bus di sistema
                Dim WriteNewBaudrateString As String = AddressCAN + "84B16200000000000"
                'Eseguo il reset del baudrate ricevuto dal bus di sistema
                Dim ResetNewBaudString As String = AddressCAN + "84B15200000000000"
                ' The timer starts here, and the cutoffs 3, 6, 9, 12 and 13 match those of the CAN
                ' address change.
                seeTime(True)
                Do
                    '**************************************************************************
                    '**********ASSEGNO NUOVO INDIRIZZO AL NODO BUS SELEZIONATO*****************
                    '**************************************************************************
                    If ChangeBaudPhaseCAN = 0 Or ChangeBaudPhaseCAN > 6 Then
                        Do
                            CANWriteLog(WriteBaudString1)
                            WaitertimeC(3)
                            seeTime(False)
                        Loop Until BaudAssOkPhase Or TimePassed >= 3
                        BaudAssOkPhase = False

                        '**************************************************************************
                        '**********SCRIVO IN MEMORIA PERMANENTE NUOVO INDIRIZZO******************
                        '**************************************************************************
                    End If
                    ' Phase 1 sends a frame that differs from the address change's phase 1 frame
                    ' only in the "E" where that one has "B".
                    If ChangeBaudPhaseCAN = 1 Then
                        Do
                            CANWriteLog(WriteBaudString2)
                            WaitertimeC(3)
                            seeTime(False)
                        Loop Until BaudAssOkPhase Or TimePassed >= 6
                        BaudAssOkPhase = False
                    End If
                    '**************************************************************************
                    '***************ESEGUO COMANDO DI RESET***********************************
                    '**************************************************************************
                    If ChangeBaudPhaseCAN = 2 Then
                        Do
                            CANWriteLog(WriteBaudString3)
                            WaitertimeC(3)
                            seeTime(False)
                        Loop Until BaudAssOkPhase Or TimePassed >= 9
                        BaudAssOkPhase = False
                    End If
                    '**************************************************************************
                    '**********************CONTROLLO NUOVO INDIRIZZO******************
                    '**************************************************************************
                    If ChangeBaudPhaseCAN = 3 Then
                        Do
                            ' Phase 3 asks for "CANbitrate" through OneObjSender; later passes
                            ' depend on BaudAssOkPhase and NewBaudAssigned being set from its
                            ' reply.
                            OneObjSender("CANbitrate", "read", Nothing, False)
                            WaitertimeC(3)
                            seeTime(False)
                        Loop Until BaudAssOkPhase Or TimePassed >= 12
                        BaudAssOkPhase = False
                    End If
                    If NewBaudAssigned Then
                        MsgBox("Baud rate changed!")
                    End If
                    ' This keeps TimePassed moving even when ChangeBaudPhaseCAN matches no block.
                    seeTime(False)
                Loop Until NewBaudAssigned Or TimePassed >= 13
                ' The timeout message appears only when NewBaudAssigned is still false at the end.
                TimeOutElapsed(Not NewBaudAssigned)
            Else
                If ConnModbus Then
                    Dim node As String
                    node = AddressHex

                    'Prepare Strings to send via modbus
                    'Assegno il nuovo baudrate al nodo
                    Dim WriteBaudString1 As String = "01C5000204"
                    'Scrivo in memoria permanente il nuovo baudrate
                    Dim WriteBaudString2 As String = "01C4000102"
                    'Eseguo il comando di reset
                    Dim WriteBaudString3 As String = "01C2000204"
                    ' The same pairwise byte swap as the Modbus address payload is used here.
                    stringbyte = System.String.Format("{0:X2}{1:X2}{2:X2}{3:X2}", Data_Conv.Bytev1, Data_Conv.Bytev0, Data_Conv.Bytev3, Data_Conv.Bytev2)

                    ' BaudAssigning is set again for the Modbus exchange and lowered at the end of
                    ' the method.
                    BaudAssigning = True
                    seeTime(True)
                    Do
                        '**************************************************************************
                        '**********ASSEGNO NUOVO INDIRIZZO AL NODO BUS SELEZIONATO*****************
                        '**************************************************************************
                        If ChangeBaudPhaseCAN = 0 Or ChangeBaudPhaseCAN > 6 Then
                            ' Retries here sleep 50 ms instead of 100 ms, and there is no extra
                            ' sleep between phases.
                            Do
                                ' Phase 0 sends the prefix held in WriteBaudString3 with the index
                                ' bytes in stringbyte.
                                ModbusWriteLog(ModbusWriteCRCalc(AddressHex + "10" + WriteBaudString3 + stringbyte))
                                System.Threading.Thread.Sleep(50)
                                WaitertimeC(3)
                                seeTime(False)

                            Loop Until BaudAssOkPhase Or TimePassed >= 5
                            BaudAssOkPhase = False
                        End If

                        '**************************************************************************
                        '**********SCRIVO IN MEMORIA PERMANENTE NUOVO INDIRIZZO******************
                        '**************************************************************************
                        If ChangeBaudPhaseCAN = 1 Then
                            Do
                                ' Phase 1 sends the prefix held in WriteBaudString2 with the fixed
                                ' payload "000E".
                                ModbusWriteLog(ModbusWriteCRCalc(AddressHex + "10" + WriteBaudString2 + "000E"))

                                System.Threading.Thread.Sleep(50)
                                WaitertimeC(3)
                                seeTime(False)

                            Loop Until BaudAssOkPhase Or TimePassed >= 7
                            BaudAssOkPhase = False
                        End If
                        '**************************************************************************
                        '***************ESEGUO COMANDO DI RESET***********************************
                        '**************************************************************************
                        If ChangeBaudPhaseCAN = 2 Then
                            Do
                                ' Phase 2 sends the prefix held in WriteBaudString1 with the fixed
                                ' payload "0CAD0000".
                                ModbusWriteLog(ModbusWriteCRCalc(AddressHex + "10" + WriteBaudString1 + "0CAD0000"))

                                System.Threading.Thread.Sleep(50)
                                WaitertimeC(3)
                                seeTime(False)
                            Loop Until BaudAssOkPhase Or TimePassed >= 9
                            BaudAssOkPhase = False
                        End If
                        '**************************************************************************
                        '**********************CONTROLLO NUOVO INDIRIZZO******************
                        '**************************************************************************
                        If ChangeBaudPhaseCAN = 3 Then
                            Do
                                ' The Modbus path also reads "CANbitrate" back for its check.
                                OneObjSender("CANbitrate", "read", Nothing, False)
                                System.Threading.Thread.Sleep(50)
                                WaitertimeC(3)
                                seeTime(False)

                            Loop Until BaudAssOkPhase Or TimePassed >= 11
                            BaudAssOkPhase = False
                        End If
                        If NewBaudAssigned Then
                            MsgBox("Baud rate changed!")
                        End If
                    Loop Until NewBaudAssigned Or TimePassed >= 13
                    TimeOutElapsed(Not NewBaudAssigned)
                End If
            End If
        End If
        ' The counter returns to 0 on every path, so the next baud change starts with phase 0.
        ChangeBaudPhaseCAN = 0
        BaudAssigning = False
    End Sub

    Private Sub DisconnectCAN_Click(sender As Object, e As EventArgs) Handles DisconnectCAN.Click
        ClosePortCAN()
    End Sub

    Private Sub DisconnectModbus_Click(sender As Object, e As EventArgs) Handles DisconnectModbus.Click
        ClosePortModbus()
    End Sub

    ''' <summary>
    ''' Drives the loading display through the phases "start", "add" and "end". The "start" phase
    ''' stores the maximum in CountProg, which the later "add" calls compare against. Any other
    ''' Phase string does nothing.
    ''' </summary>
    Public Sub ProgressBarManage(Phase As String, Optional count As Integer = 1, Optional type As Integer = 1)
        ' Type 1 moves ProgressBar1, ProgressBar2 and ProgressBar3 together, type 2 moves only
        ' DiagnosticPanel.ProgressDiagnos, and any other type does nothing.
        If type = 1 Then
            If Phase = "start" Then
                PanelLoad1.Visible = True
                ProgressBar1.Visible = True
                PanelLoad2.Visible = True
                ProgressBar2.Visible = True
                PanelLoad3.Visible = True
                ProgressBar3.Visible = True
                ' All three bars get the same Maximum, so they stay in step as the steps below
                ' change them.
                ProgressBar1.Maximum = count
                ProgressBar2.Maximum = count
                ProgressBar3.Maximum = count
                DiagnosticPanel.Labeload.Visible = True
                CountProg = count
                DiagnosticPanel.Labeload.Text = "Loading..."
                ' This gives the panels about 300 ms to show, while still pumping messages, before
                ' the caller starts work.
                WaitertimeD(3)
            Else
                If Phase = "end" Then
                    ' The bars are filled to Maximum here because "add" always stops short of it.
                    ProgressBar1.Value = ProgressBar1.Maximum
                    ProgressBar2.Value = ProgressBar2.Maximum
                    ProgressBar3.Value = ProgressBar3.Maximum
                    ' The label is moved 20 pixels left for the longer text and moved back 20
                    ' pixels after it is hidden, so repeated runs leave it where it started.
                    DiagnosticPanel.Labeload.Location = New Drawing.Point(DiagnosticPanel.Labeload.Location.X - 20, DiagnosticPanel.Labeload.Location.Y)
                    DiagnosticPanel.Labeload.Text = "Procedure ended"
                    ' With CountProg at 0, any "add" before the next "start" does nothing, because
                    ' Value plus a step is never below 0.
                    CountProg = 0
                    WaitertimeD(4)
                    PanelLoad1.Visible = False
                    ProgressBar1.Visible = False
                    PanelLoad2.Visible = False
                    ProgressBar2.Visible = False
                    PanelLoad3.Visible = False
                    ProgressBar3.Visible = False
                    DiagnosticPanel.Labeload.Visible = False
                    DiagnosticPanel.Labeload.Location = New Drawing.Point(DiagnosticPanel.Labeload.Location.X + 20, DiagnosticPanel.Labeload.Location.Y)
                    ProgressBar1.Value = 0
                    ProgressBar2.Value = 0
                    ProgressBar3.Value = 0
                Else
                    If Phase = "add" Then
                        ' A count of 1, the default, steps by 1 and any other count steps by 48.
                        ' With count 127 from "start", single steps stop at 126 and steps of 48
                        ' stop at 96 (0, 48, 96), because 96 plus 48 would pass 127.
                        If count = 1 Then
                            ' Only ProgressBar1 is compared, since the other two bars are always
                            ' changed by the same amount alongside it.
                            If CountProg > ProgressBar1.Value + 1 Then
                                ProgressBar1.Value = ProgressBar1.Value + 1
                                ProgressBar2.Value = ProgressBar2.Value + 1
                                ProgressBar3.Value = ProgressBar3.Value + 1
                            End If
                        Else
                            If CountProg > ProgressBar1.Value + 48 Then
                                ProgressBar1.Value = ProgressBar1.Value + 48
                                ProgressBar2.Value = ProgressBar2.Value + 48
                                ProgressBar3.Value = ProgressBar3.Value + 48
                            End If
                        End If
                    End If
                End If
            End If
        Else
            If type = 2 Then
                If Phase = "start" Then
                    DiagnosticPanel.ProgressDiagnos.Visible = True
                    DiagnosticPanel.ProgressDiagnos.Maximum = count
                    CountProg = count
                    DiagnosticPanel.Labeload.Visible = True
                    DiagnosticPanel.Labeload.Text = "Loading..."
                    WaitertimeD(3)
                Else
                    If Phase = "end" Then
                        ' Type 2 follows the same end sequence but leaves the label position
                        ' alone.
                        DiagnosticPanel.ProgressDiagnos.Value = DiagnosticPanel.ProgressDiagnos.Maximum
                        DiagnosticPanel.Labeload.Text = "Procedure ended"
                        CountProg = 0
                        WaitertimeD(4)
                        DiagnosticPanel.ProgressDiagnos.Visible = False
                        DiagnosticPanel.Labeload.Visible = False
                        DiagnosticPanel.ProgressDiagnos.Value = 0
                    Else
                        If Phase = "add" Then
                            ' This uses the same guard as type 1 with a step of 1, so with count
                            ' 127 the bar stops at 126 until "end".
                            If CountProg > DiagnosticPanel.ProgressDiagnos.Value + 1 Then
                                DiagnosticPanel.ProgressDiagnos.Value = DiagnosticPanel.ProgressDiagnos.Value + 1
                            End If
                        End If
                    End If
                End If
            End If
        End If
    End Sub

    Public Sub SearchAllCheck_CheckedChanged(sender As Object, e As EventArgs) Handles SearchAllCheck.CheckedChanged
        ' The handler is detached while the button text changes and reattached afterwards, so it
        ' ends with the same single subscription it started with.
        RemoveHandler SearchAllCheck.CheckedChanged, AddressOf SearchAllCheck_CheckedChanged
        If SearchAllCheck.Checked = True Then
            SearchCAN.Text = "Search all"
        Else
            If SearchAllCheck.Checked = False Then
                SearchCAN.Text = "Search"
            End If
        End If
        AddHandler SearchAllCheck.CheckedChanged, AddressOf SearchAllCheck_CheckedChanged
    End Sub
    ''' <summary>
    ''' This is the same pattern as the CAN checkbox, applied to the Modbus search button.
    ''' </summary>
    Private Sub SearchAllCheckM_CheckedChanged(sender As Object, e As EventArgs) Handles SearchAllCheckM.CheckedChanged
        RemoveHandler SearchAllCheckM.CheckedChanged, AddressOf SearchAllCheckM_CheckedChanged
        If SearchAllCheckM.Checked = True Then
            SearchModbus.Text = "Search all"
        Else
            If SearchAllCheckM.Checked = False Then
                SearchModbus.Text = "Search"
            End If
        End If
        AddHandler SearchAllCheckM.CheckedChanged, AddressOf SearchAllCheckM_CheckedChanged
    End Sub

    ''' <summary>
    ''' Probes node IDs 1 to 127 over CAN, then lists the non-zero entries in AddressArchives.
    ''' Replies are handled while WaitertimeC pumps messages between sends.
    ''' </summary>
    Private Sub SearchCAN_Click(sender As Object, e As EventArgs) Handles SearchCAN.Click
        Dim stringfirst As String

        stringfirst = "84318100200000000"
        Dim ncount As Integer

        Dim lastaddress As String

        ncount = 127
        SearchOn = True
        ' This starts the type 1 bars with a maximum of 127; each "add" below steps them by 1.
        ProgressBarManage("start", ncount)

        ' SearchAllOn mirrors the checkbox for the duration of the scan and is cleared at the end.
        If SearchAllCheck.Checked = True Then
            SearchAllOn = True
        Else
            If SearchAllCheck.Checked = False Then
                SearchAllOn = False
            End If
        End If

        ' Each ID is the hex of &H600 + i placed ahead of stringfirst. For example, i = 1 gives
        ' "601" and i = 127 gives "67F", so the first frame is "601" followed by
        ' "84318100200000000".
        For i As Integer = 1 To ncount
            ProgressBarManage("add")
            'prende il numero intero i e lo converte in hex
            CANWriteLog(Convert.ToString(Hex(&H600 + i)) + stringfirst)
            ' About 20 ms with messages pumped, which is the only window for a reply to be handled
            ' before the next ID is sent.
            WaitertimeC(2)
            ' This method only sets SearchOn to true, so an early stop relies on it being cleared
            ' during the wait. With "Search all" checked, the loop always covers all 127 IDs.
            If SearchOn = False And SearchAllOn = False Then
                Exit For
            End If
        Next
        Dim listaddress As String = ""
        lastaddress = ""
        ' Zero entries are skipped. If AddressArchives holds 0, 5 and 12, the message reads
        ' "Node-id found:" followed by a blank line, ".5" and ".12".
        For Each address As Integer In AddressArchives
            If Not address = 0 Then
                ' lastaddress only records whether any non-zero entry was seen; the integer is
                ' stored as its string form.
                lastaddress = address
                listaddress = listaddress + vbCrLf & "." & address
            End If
        Next
        If Not lastaddress = "" Then
            MsgBox("Node-id found:" & vbCrLf & listaddress)
        Else
            MsgBox("No node-id found.")
        End If
        ProgressBarManage("end")
        ' Clearing and then resizing leaves a single element holding 0, which the listing loop
        ' skips, so the next search starts empty.
        Array.Clear(AddressArchives, 0, AddressArchives.Length)
        ReDim Preserve AddressArchives(0)
        SearchOn = False
        SearchAllOn = False
    End Sub

    ''' <summary>
    ''' Probes Modbus node addresses 1 to 127 with the same progress, listing and reset steps as the
    ''' CAN search.
    ''' </summary>
    Private Sub SearchModbus_Click(sender As Object, e As EventArgs) Handles SearchModbus.Click
        Dim nfstring As String
        Dim ncount As Integer
        Dim lastaddress As String

        ncount = 127
        SearchOn = True
        ProgressBarManage("start", ncount)

        If SearchAllCheckM.Checked = True Then
            SearchAllOn = True
        Else
            If SearchAllCheckM.Checked = False Then
                SearchAllOn = False
            End If
        End If

        ' While this is true, Allport_DataReceived waits an extra 20 ms whenever the input buffer
        ' empties, so longer replies are collected in one pass.
        LongModbusMessage = True
        For i = 1 To &H7F
            ProgressBarManage("add")
            ' The address is always two hex digits; i = 10 gives "0A", so the text passed to
            ' ModbusWriteCRCalc is "0A2B0E0100".
            nfstring = String.Format("{0:X2}", i)
            ModbusWriteLog(ModbusWriteCRCalc(nfstring + "2B0E0100"))
            ' Each address waits Readingwait milliseconds without pumping messages, then about 30
            ' ms with them.
            System.Threading.Thread.Sleep(Readingwait)
            WaitertimeC(3)
            If SearchOn = False And SearchAllOn = False Then
                Exit For
            End If
        Next
        ' This is lowered before the listing, so later receives go back to the shorter wait.
        LongModbusMessage = False
        Dim listaddress As String = ""
        lastaddress = ""
        For Each address As Integer In AddressArchives
            If Not address = 0 Then
                lastaddress = address
                listaddress = listaddress + vbCrLf & "." & address
            End If
        Next
        If Not lastaddress = "" Then
            MsgBox("Node-id found:" & vbCrLf & listaddress)
        Else
            MsgBox("No node-id found.")
        End If
        ProgressBarManage("end")
        Array.Clear(AddressArchives, 0, AddressArchives.Length)
        ReDim Preserve AddressArchives(0)
        SearchOn = False
        SearchAllOn = False
    End Sub

    Private Sub ClearCAN_Click(sender As Object, e As EventArgs) Handles ClearCAN.Click
        DataGridCAN.Rows.Clear()
    End Sub

    Private Sub ClearModbus_Click(sender As Object, e As EventArgs) Handles ClearModbus.Click
        DataGridModbus.Rows.Clear()
    End Sub

    Private Sub RefreshPortCAN_Click(sender As Object, e As EventArgs) Handles RefreshPortCAN.Click
        RefreshPort()
    End Sub

    Private Sub RefreshPortModbus_Click(sender As Object, e As EventArgs) Handles RefreshPortModbus.Click
        RefreshPort()
    End Sub

    ''' <summary>
    ''' Refills both port lists from the same set of serial port names, so the CAN and Modbus lists
    ''' always match.
    ''' </summary>
    Private Sub RefreshPort()
        COMPortCAN.Items.Clear()
        COMportModbus.Items.Clear()
        For Each COMPort As String In My.Computer.Ports.SerialPortNames
            COMPortCAN.Items.Add(COMPort)
            COMportModbus.Items.Add(COMPort)
        Next
        ' Setting Sorted orders the items just added.
        COMPortCAN.Sorted = True
        COMportModbus.Sorted = True
    End Sub

    ''' <summary>
    ''' Answering No cancels the close. Answering Yes starts ClosePort on a new thread, and closing
    ''' goes on without waiting for it to finish.
    ''' </summary>
    Public Sub BrarotiaIntClosing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)
        Dim messaggio As String = "Do you really want to close the window?"
        If (MessageBox.Show(messaggio, "", MessageBoxButtons.YesNo) = DialogResult.No) Then
            e.Cancel = True
        Else
            Dim closedisp As New Thread(AddressOf Me.ClosePort)
            closedisp.Start()
        End If
    End Sub

    ''' <summary>
    ''' Waits in steps of 10 ms, pumping UI messages before each step, so the display routines
    ''' queued with BeginInvoke and any pending clicks run during the wait. For example, times = 3
    ''' means at least 30 ms.
    ''' </summary>
    Public Sub WaitertimeC(times As Integer)
        Dim countss As Integer = 0
        ' The exit test is equality, so times must be 1 or more.
        Do
            Try
                Application.DoEvents()
                System.Threading.Thread.Sleep(10)
                countss = countss + 1
            Catch ex As Exception
                ' An exception during a pass is shown, and that pass is not counted, so the wait
                ' gets longer.
                MsgBox("Error message:" & vbCrLf & ex.Message, MsgBoxStyle.Exclamation)
            End Try
        Loop Until countss = times
    End Sub
    ''' <summary>
    ''' Uses 100 ms steps; for example, 4 steps is at least 400 ms. Exceptions are ignored and the
    ''' failed pass is not counted. times must be 1 or more.
    ''' </summary>
    Public Sub WaitertimeD(times As Integer)
        Dim countss As Integer = 0
        Do
            Try
                Application.DoEvents()
                System.Threading.Thread.Sleep(100)
                countss = countss + 1
            Catch ex As Exception

            End Try
        Loop Until countss = times
    End Sub

    ''' <summary>
    ''' Shows nothing when Elapsed_ is false. A non-empty WhatValues is added to the text as the
    ''' part that failed.
    ''' </summary>
    Public Sub TimeOutElapsed(Elapsed_ As Boolean, Optional WhatValues As String = "")
        If Elapsed_ Then
            If WhatValues = "" Then
                MsgBox("Error message:" & vbCrLf & "Procedure timed out.", MsgBoxStyle.Critical)
            Else
                MsgBox("Error message:" & vbCrLf & "Procedure timed out. Problem with: " & WhatValues & ".", MsgBoxStyle.Critical)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Has the signature of a SerialPort.DataReceived handler, which runs off the UI thread;
    ''' results therefore reach the UI through BeginInvoke. Each byte becomes two entries in
    ''' RXArray, and RXCnt counts entries rather than bytes.
    ''' </summary>
    Private Sub Allport_DataReceived(sender As Object, e As SerialDataReceivedEventArgs)
        Dim bytedata As Byte
        Dim RegModb As Integer

        ' The handler keeps polling here until at least NRegisterModbus bytes are waiting or
        ' ConnModbus turns false.
        Do While ConnModbus
            ' When Is485Abled is false, each poll also waits an extra 20 ms.
            If Is485Abled = False Then
                System.Threading.Thread.Sleep(20)
            End If
            RegModb = ModbusPort.BytesToRead
            If NRegisterModbus <= RegModb Then
                RXCnt = 0
                ' With 4 or fewer bytes waiting, nothing is read, but the display is still queued
                ' with RXCnt at 0.
                If RegModb > 4 Then
                    Do
                        Try
                            bytedata = CType(ModbusPort.ReadByte, Byte)
                            ' The high nibble indexes LookUpTable first, then the low nibble. For
                            ' example, byte &H3A stores LookUpTable(3) and then LookUpTable(10).
                            RXArray(RXCnt) = LookUpTable(bytedata >> 4)
                            RXCnt += 1
                            RXArray(RXCnt) = LookUpTable(bytedata And &HF)
                            RXCnt += 1
                            ' SpaceCount wraps through 0 to 31 and is shared with the CAN path
                            ' below; the Modbus path advances it without adding line breaks.
                            SpaceCount = (SpaceCount + 1) And &H1F
                        Catch ex As Exception
                        End Try
                        If ModbusPort.BytesToRead = 0 Then
                            ' The read stops only when the buffer is still empty after the
                            ' optional 20 ms recheck, so bytes that arrive in that gap join the
                            ' same message.
                            If NstartRequest Or LongModbusMessage Then
                                System.Threading.Thread.Sleep(20)
                            End If
                            If ModbusPort.BytesToRead = 0 Then
                                Exit Do
                            End If
                        End If
                    Loop
                End If
                ' ModbusDisplay is queued on the UI thread and not waited for. Returning here
                ' means the CAN part never runs in a call that handled Modbus data.
                Me.BeginInvoke(New MethodInvoker(AddressOf DataManagement.ModbusDisplay))
                Exit Sub
            End If
            System.Threading.Thread.Sleep(1)
        Loop

        ' This is reached only after ConnModbus is false.
        If ConnCAN Then

            Dim RegCAN As Integer
            RegCAN = CANPort.BytesToRead
            While True
                ' RXCnt restarts at 0, so each call rewrites RXArray from the start.
                RXCnt = 0
                Do
                    Try
                        bytedata = CType(CANPort.ReadByte, Byte)
                        RXArray(RXCnt) = LookUpTable(bytedata >> 4)
                        RXCnt += 1
                        RXArray(RXCnt) = LookUpTable(bytedata And &HF)
                        RXCnt += 1
                        SpaceCount = (SpaceCount + 1) And &H1F
                        ' A CR LF pair is added to RXArray each time SpaceCount wraps to 0, which
                        ' is every 32 bytes counted from its current value.
                        If SpaceCount = 0 Then
                            RXArray(RXCnt) = Chr(13)
                            RXCnt += 1
                            RXArray(RXCnt) = Chr(10)
                            RXCnt += 1
                        End If
                    Catch ex As Exception
                    End Try
                    ' The drain continues until BytesToRead reads 0 at the check.
                    If CANPort.BytesToRead = 0 Then
                        If CANPort.BytesToRead = 0 Then
                            Dim RXString As String
                            RXString = New String(RXArray)
                            RegCAN = CANPort.BytesToRead
                            If RegCAN <= 0 Then Exit Do
                        Else
                            Continue Do
                        End If
                    End If
                Loop
                Exit While
            End While
            ' The inner loop exits only when RegCAN is 0, so this test holds after each drain.
            If RegCAN = 0 Then
                ' Any byte that arrived after the last count is dropped before CANDisplay is
                ' queued on the UI thread.
                CANPort.DiscardInBuffer()
                Me.BeginInvoke(New MethodInvoker(AddressOf DataManagement.CANDisplay))
            End If
        End If
    End Sub

End Class
