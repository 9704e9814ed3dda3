' Moves parameter values between the drive link and the form's parameter panes, and turns drive
' error codes into text. GetfromControl and SettoControl choose a pane array on Form1 by mode
' ("Norm", "Coil" or "Combo"). They scan that array from index 1 for a pane whose GetName equals
' the given name, then read or write that pane. Some names are also mirrored to fixed pane
' indexes, so those indexes must stay in step with the order in which Form1 fills the arrays.
' ErrorTranslate either returns a short state label or writes a longer explanation into
' DiagnosticPanel.Errorviewer.
Imports System.Windows.Forms.VisualStyles.VisualStyleElement
Imports System.Windows.Forms.VisualStyles.VisualStyleElement.Window
Imports System.Net.Sockets
Imports System.Windows.Forms.VisualStyles.VisualStyleElement.ProgressBar
Imports Microsoft.Win32.SafeHandles
Imports System.Windows


Partial Module DataManagement
    'Special function for combo parameter in coil
    '-----------------------------------------------------------------------
    Public Function GetfromControl(ByVal name As String, ByVal mode As String)
        ' Reads the named pane's value as a string. The function has no As clause, so it returns
        ' Object. An unknown mode or an unmatched name leaves value empty, and that becomes "0" at
        ' the end.
        Dim value = ""
        If mode = "Norm" Then
            Dim k As TextboxParameter

            ' Index 0 of each pane array is never searched. The loop stops at the first pane with
            ' a matching name, so a duplicated name always resolves to its lowest index.
            For i = 1 To Form1.TextboxParametersPanes.Length - 1
                k = Form1.TextboxParametersPanes(i)
                Dim nameA = k.GetName
                If name = nameA Then
                    ' Text and coil panes are read with GetValue, while combo panes are read
                    ' through SendComboValue.
                    value = k.GetValue
                    Exit For

                End If
            Next
        ElseIf mode = "Coil" Then
            Dim k As CoilParameter

            For i = 1 To Form1.CoilParametersPanes.Length - 1

                k = Form1.CoilParametersPanes(i)

                Dim nameA = k.GetName
                If name = nameA Then
                    value = k.GetValue

                    Exit For

                End If
            Next

        ElseIf mode = "Combo" Then

            Dim k As ComboParameter

            For i = 1 To Form1.ComboParametersPanes.Length - 1

                k = Form1.ComboParametersPanes(i)

                Dim nameA = k.GetName
                If name = nameA Then

                    ' For the baud rate, pane 25's combo value is first copied into pane 8, with
                    ' pane 8 wrapped in RemoveEventCombo and NewEventCombo. The matched pane k is
                    ' then read the same way, so the returned value comes from k, not from pane
                    ' 25.
                    If name = "Modbus baud rate" Then
                        Form1.ComboParametersPanes(8).RemoveEventCombo()
                        Form1.ComboParametersPanes(8).Value(Form1.ComboParametersPanes(25).SendComboValue) 'sending to the hidden one
                        Form1.ComboParametersPanes(8).NewEventCombo()
                        k.RemoveEventCombo()
                        value = k.SendComboValue
                        k.NewEventCombo()
                    ElseIf name = "Parity" Then
                        ' Same pattern for parity: pane 26's value is copied into pane 9 before k
                        ' is read.
                        Form1.ComboParametersPanes(9).RemoveEventCombo()
                        Form1.ComboParametersPanes(9).Value(Form1.ComboParametersPanes(26).SendComboValue) 'sending to the hidden one
                        Form1.ComboParametersPanes(9).NewEventCombo()
                        k.RemoveEventCombo()
                        value = k.SendComboValue
                        k.NewEventCombo()

                    Else
                        ' Every other combo is read between RemoveEventCombo and NewEventCombo,
                        ' with no mirroring.
                        k.RemoveEventCombo()
                        value = k.SendComboValue
                        k.NewEventCombo()
                    End If

                    Exit For

                End If
            Next
        End If
        ' Empty results from an unknown mode, a missing name or an empty pane are all reported as
        ' "0", so callers never receive an empty string. A pane that really holds "" cannot be
        ' told apart from a missing one.
        If value = "" Then
            value = "0"
        End If
        Return value
    End Function
    '----------------------------------------------------------------------------
    'special function for coil and combo parameter in coil
    Public Sub SettoControl(ByVal name As String, ByVal mode As String, ByVal value As String, Optional register As String = "")

        ' send becomes False only when the value is empty while a CAN connection is active. Only
        ' the "Norm" branch checks it, writing "Error 01" into the matched textbox in place of the
        ' value.
        Dim send = True

        'Handing rise up case of alerts from CAN
        If value = "" And Form1.ConnCAN = True Then

            send = False

        End If

        If mode = "Norm" Then

            Dim k As TextboxParameter

            ' Each match ends with Exit Sub, so only the first pane carrying the name is written.
            For i = 1 To Form1.TextboxParametersPanes.Length

                k = Form1.TextboxParametersPanes(i)
                Dim nameA = k.GetName

                If name = nameA Then
                    If send = False Then
                        k.Value("Error 01")
                        Exit Sub

                    ElseIf name = "Error code 8" Then
                        ' Error code 8, Heartbeat time and the two consumer heartbeats are also
                        ' written to panes 194, 195, 196 and 197 respectively, before the matched
                        ' pane itself.
                        Form1.TextboxParametersPanes(194).Value(value)
                        k.Value(value)
                        Exit Sub
                    ElseIf name = "Heartbeat time" Then
                        Form1.TextboxParametersPanes(195).Value(value)
                        k.Value(value)
                        Exit Sub
                    ElseIf name = "Consumer Heart beat 1" Then
                        Form1.TextboxParametersPanes(196).Value(value)
                        k.Value(value)

                        Exit Sub

                    ElseIf name = "Consumer Heart beat 2" Then
                        Form1.TextboxParametersPanes(197).Value(value)
                        k.Value(value)

                        Exit Sub
                    Else
                        k.Value(value)

                        Exit Sub
                    End If

                End If
            Next
        ElseIf mode = "Coil" Then
            'This condition is necessary due data type difference with modbus
            If Form1.ConnCAN = True Then
                ' Over CAN, values reported with register "Coil" go to ClickstatusCall with a
                ' fixed code per name instead of to a pane. Each ReadCoil flag is set before its
                ' call, so the call runs once for that name, and later reports are ignored while
                ' the flag stays True. Any other name does nothing in this branch.
                If register = "Coil" Then

                    If name = "Phasing in progress" And Form1.ReadCoil1 = False Then

                        Form1.ReadCoil1 = True
                        ClickstatusCall(value, "2018")

                    ElseIf name = "STO controlword" And Form1.ReadCoil2 = False Then

                        Form1.ReadCoil2 = True
                        ClickstatusCall(value, "2019")

                    ElseIf name = "START" And Form1.ReadCoil3 = False Then

                        Form1.ReadCoil3 = True
                        ClickstatusCall(value, "201B")

                    End If

                Else
                    ' CAN values for registers other than "Coil" are written with k.Value(k,
                    ' value) to the first coil pane whose name matches.
                    Dim k As CoilParameter

                    For i = 1 To Form1.CoilParametersPanes.Length

                        k = Form1.CoilParametersPanes(i)

                        Dim nameA = k.GetName
                        If name = nameA Then
                            k.Value(k, value)
                            Exit Sub

                        End If
                    Next


                End If
            ElseIf Form1.ConnModbus = True Then
                ' Over Modbus, value is compared with the numbers 1 and 0. Any other value leaves
                ' the matched pane unchanged, and the loop still ends there. If neither ConnCAN
                ' nor ConnModbus is True, a coil value is not written anywhere.
                Dim k As CoilParameter

                For i = 1 To Form1.CoilParametersPanes.Length - 1

                    k = Form1.CoilParametersPanes(i)

                    If k.GetName = name Then
                        If value = 1 Then
                            k.Value(k, 1)
                            Exit Sub

                        ElseIf value = 0 Then
                            k.Value(k, 0)
                            Exit Sub

                        End If

                        Exit For

                    End If
                Next
            End If

        ElseIf mode = "Combo" Then
            'In comboparameter treatment is similar to coil
            Dim k As ComboParameter

            For i = 1 To Form1.ComboParametersPanes.Length - 1

                k = Form1.ComboParametersPanes(i)

                Dim nameA = k.GetName
                If name = nameA Then
                    ' Baud rate, parity and CAN bit rate are written to hidden panes 25, 26 and 27
                    ' and to the matched pane. Unlike the other combo names, these writes are not
                    ' wrapped in RemoveEventCombo and NewEventCombo.
                    If name = "Modbus baud rate" Then
                        Form1.ComboParametersPanes(25).Value(value) 'sending to the hidden one
                        k.Value(value)

                        Exit Sub

                    ElseIf name = "Parity" Then
                        Form1.ComboParametersPanes(26).Value(value) 'sending to the hidden one
                        k.Value(value)

                        Exit Sub

                    ElseIf name = "CAN bit rate" Then
                        Form1.ComboParametersPanes(27).Value(value) 'sending to the hidden one
                        k.Value(value)

                        Exit Sub

                    Else
                        ' All other combos are written with their events removed first and
                        ' restored afterwards.
                        k.RemoveEventCombo()
                        k.Value(value)
                        k.NewEventCombo()
                        Exit Sub

                    End If

                End If
            Next
        End If
    End Sub
    'this function manage every error code for this board
    '-----------------------------------------------------------
    Public Function ErrorTranslate(ByVal errorN As String, ByVal FromWhere As String)

        ' The errors needs to be translated from list
        Dim s = ""

        'A translation of the error for state view and help diagnostic

        If FromWhere = "state" Then
            ' In "state" mode the function returns a short label. "0" yields "OK!", codes 24706 to
            ' 24711 share the EEPROM label, and any code not listed, for example "12345", falls to
            ' "INTERNAL ERROR". The comparison is on exact strings, so "08257" or " 8257" is not
            ' recognized.
            If errorN = "8257" Then
                s = "ENCODER NOT CONNECTED"
            ElseIf errorN = "8258" Then
                s = "OVER VOLTAGE ERROR"
            ElseIf errorN = "8259" Then
                s = "UNDER VOLTAGE ERROR"
            ElseIf errorN = "8260" Then
                s = "OVER CURRENT U"
            ElseIf errorN = "8261" Then
                s = "OVER CURRENT V"
            ElseIf errorN = "8262" Then
                s = "OVER CURRENT W"
            ElseIf errorN = "8263" Then
                s = "OVER TEMPERATURE"
            ElseIf errorN = "8264" Then
                s = "I2T ERROR"
            ElseIf errorN = "8265" Then
                s = "MOTOR OVER TEMPERATURE"
            ElseIf errorN = "8266" Then
                s = "THERMISTOR ALARM ERROR"
            ElseIf errorN = "8267" Then
                s = "STO ENABLE ERROR"
            ElseIf errorN = "16449" Then
                s = "INTERNAL ERROR"
            ElseIf errorN = "24641" Then
                s = "INTERNAL ERROR"

            ElseIf errorN = "24706" Or errorN = "24707" Or errorN = "24708" Or errorN = "24709" Or errorN = "24710" Or errorN = "24711" Then
                s = "INTERNAL ERROR EEPROM"

            ElseIf errorN = "0" Then
                s = "OK!"
            Else
                s = "INTERNAL ERROR"
            End If

        ElseIf FromWhere = "diagnose" Then
            ' In "diagnose" mode the explanation is written straight into
            ' DiagnosticPanel.Errorviewer.Text and s stays empty, so the caller receives "". Any
            ' code without its own branch shows the generic internal error text.
            If errorN = "8257" Then
                DiagnosticPanel.Errorviewer.Text = "ENCODER NOT CONNECTED: Problem in encoder’s cables."
            ElseIf errorN = "8258" Then
                DiagnosticPanel.Errorviewer.Text = "OVER VOLTAGE ERROR: Error in the wiring of the power supply or errors in braking behaviour configuration."
            ElseIf errorN = "8259" Then
                DiagnosticPanel.Errorviewer.Text = "UNDER VOLTAGE ERROR: Error in the wiring of the power supply or high current absorption of the board."
            ElseIf errorN = "8260" Then
                DiagnosticPanel.Errorviewer.Text = "OVER CURRENT U: Mechanical obstacle or too high friction or errors in the wiring of the motors."
            ElseIf errorN = "8261" Then
                DiagnosticPanel.Errorviewer.Text = "OVER CURRENT V: The drive is working over its power capabilities or cannot dissipate enough heat."
            ElseIf errorN = "8262" Then
                DiagnosticPanel.Errorviewer.Text = "OVER CURRENT W: The drive is working over its power capabilities or cannot dissipate enough heat."
            ElseIf errorN = "8263" Then
                DiagnosticPanel.Errorviewer.Text = "OVER TEMPERATURE: The motor is working over its power capabilities or cannot dissipate enough heat."
            ElseIf errorN = "8264" Then
                DiagnosticPanel.Errorviewer.Text = "MOTOR OVER TEMPERATURE: The drive is working in too high temperature condition."
            ElseIf errorN = "8265" Then
                DiagnosticPanel.Errorviewer.Text = "I2T ERROR: The drive is working in too high temperature condition."
            ElseIf errorN = "8266" Then
                DiagnosticPanel.Errorviewer.Text = "THERMISTOR ALARM ERROR: The motor is working in too high temperature condition."
            ElseIf errorN = "16449" Then
                DiagnosticPanel.Errorviewer.Text = "INTERNAL ERROR: Firmware error type 1."
            ElseIf errorN = "24641" Then
                DiagnosticPanel.Errorviewer.Text = "INTERNAL ERROR: Firmware error type 2."
            ElseIf errorN = "24706" Or errorN = "24707" Or errorN = "24708" Or errorN = "24709" Or errorN = "24710" Or errorN = "24711" Then
                DiagnosticPanel.Errorviewer.Text = "INTERNAL ERROR: EEPROM parameters data corrupted."
            Else
                DiagnosticPanel.Errorviewer.Text = "INTERNAL ERROR: Internal error."
            End If
        End If
        ' Any FromWhere other than "state" returns an empty string.
        Return s
    End Function
End Module
