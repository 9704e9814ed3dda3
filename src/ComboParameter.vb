''' <summary>
''' Turns one parameter row's caption into a display label, fills the row's combo box with the
''' choices that caption names, and converts between numeric codes and the combo's selection in both
''' directions. SetComboValue takes an incoming code and selects the matching entry, while
''' SendComboValue and DigInputValueRead turn the current selection back into a code. Both
''' conversion methods choose their table by Control.Text, or by the parent's name when that text is
''' empty, so every table on one side has to stay the exact inverse of its partner on the other. A
''' new selection raises ComboBox_SelectedIndexChanged, which detaches its own handlers, flashes a
''' four-line green frame placed by ComboBox_SizeChanged, and passes the converted code to
''' OneObjSender as a write unless Form1 reports a bulk read or a file load. The read button sends a
''' read request for the row through the same sender.
''' </summary>
Public Class ComboParameter

    ''' <summary>
    ''' Runs on every caption change, but returns at once while the caption holds the literal
    ''' "ParameterName", leaving both the label and the combo untouched.
    ''' </summary>
    Private Sub ParameterNameVisualNameChange(sender As Object, e As EventArgs) Handles ParameterNameVisual.TextChanged
        If sender.text = "ParameterName" Then Exit Sub
        ' Detaches itself before the caption is rewritten below, because setting
        ' ParameterNameVisual.Text would otherwise raise TextChanged again and re-enter this
        ' method; the handler is attached again at the end.
        RemoveHandler ParameterNameVisual.TextChanged, AddressOf ParameterNameVisualNameChange
        Dim Word As String = ParameterNameVisual.Text
        Dim Word1 As String = ""
        Dim Word2 As String = ""
        ' Normalizes case to an initial capital with the rest in lower case, so "DI1 RISE
        ' SELECTOR" becomes "Di1 rise selector"; the comparisons below depend on this form,
        ' including the exact match on "Pid tuning type selector".
        Word = UCase(Mid(Word, 1, 1)) + LCase(Mid(Word, 2))
        Dim Str() As String = Split(Word, " ")
        ' Only captions of more than one word are shortened or split; a single word is shown
        ' exactly as normalized.
        If Str.Length > 1 Then
            ' This one caption is split over two labels, with Word1 on the first line and Word2 on
            ' the second.
            If Word = "Pid tuning type selector" Then
                Word1 = "PID tuning"
                Word2 = "type selector"
            ElseIf Str(1) = "rise" Then
                ' A caption whose second word is "rise" or "fall" is reduced to that single word,
                ' so "Di1 rise selector" is shown only as "Rise" and the input number no longer
                ' appears in the label.
                Word1 = "Rise"
            ElseIf Str(1) = "fall" Then
                Word1 = "Fall"
            Else
                Word1 = Word
            End If

        Else
            Word1 = Word
        End If

        ' Has to run before the caption is rewritten: it reads sender.text, which still holds the
        ' full name such as "DI1 rise selector", whereas after the rewrite the caption would be
        ' "Rise" and no item list would match.
        ComboboxItemInsert(sender, e)
        ' Word2 starts as "" and Visual Basic treats Nothing as an empty string in this
        ' comparison, so this branch is taken for every caption except the PID one.
        If Word2 = Nothing Then
            ParameterNameVisual.Text = Word1
        Else
            ParameterNameVisual.Text = Word1
            ParameterNameVisualH.Text = Word2
            ' The two labels are stacked 16 pixels apart, at y = 1 and y = 17, and the second
            ' label is made visible only in this case.
            ParameterNameVisual.Location = New Point(3, 1)
            ParameterNameVisualH.Location = New Point(3, 17)
            ParameterNameVisualH.Visible = True
        End If
        ' Restores the subscription removed above, so the next caption change is handled again.
        AddHandler ParameterNameVisual.TextChanged, AddressOf ParameterNameVisualNameChange
    End Sub

    ''' <summary>
    ''' Fills the combo with the choice list for the caption in sender.text, compared in lower case
    ''' so any capitalization of the caption matches. Nothing clears Items first, so each call
    ''' appends another copy of the list, and a caption with no branch below adds no items. The
    ''' order of each list is part of the code mapping, because SendComboValue and SetComboValue
    ''' translate by position for most rows; reordering or inserting entries shifts the codes they
    ''' produce.
    ''' </summary>
    Public Sub ComboboxItemInsert(sender As Object, e As EventArgs)

        Dim Str As String = LCase(sender.text)

        ' Six entries whose position equals their leading number, so for a row named "EncoderType"
        ' the fallback in SendComboValue sends the position, which is also the number shown.
        If Str = "encoder type" Then
            Dim EncoderTypelist As New List(Of String)
            EncoderTypelist.Add("0 - Incremental with hall")
            EncoderTypelist.Add("1 - Incremental")
            EncoderTypelist.Add("2 - Hall sensor")
            EncoderTypelist.Add("3 - No feedback sensor")
            EncoderTypelist.Add("4 - Absolute encoder")
            EncoderTypelist.Add("5 - Internal encoder")
            ComboBox.DropDownWidth = 150

            For Each item In EncoderTypelist
                ComboBox.Items.Add(item)
            Next
        ElseIf Str = "di1 rise selector" Or Str = "di1 fall selector" Or Str = "di2 rise selector" Or Str = "di2 fall selector" Or Str = "di3 rise selector" Or Str = "di3 fall selector" Or Str = "di4 rise selector" Or Str = "di4 fall selector" Then
            ' The eight DI1 to DI4 rise and fall captions share one list of 51 entries numbered 0
            ' to 50. These numbers are only for display; DigInputValueRead and DigInputValueSet
            ' translate each entry to and from a separate code by its text.
            Dim DixRiseFallSelectorlist As New List(Of String)
            DixRiseFallSelectorlist.Add("0 - Unused")
            DixRiseFallSelectorlist.Add("1 - Analog 2 range halved")
            DixRiseFallSelectorlist.Add("2 - Analog 2 range doubled")
            DixRiseFallSelectorlist.Add("3 - CAN Address 1")
            DixRiseFallSelectorlist.Add("4 - CAN Address 2")
            DixRiseFallSelectorlist.Add("5 - CAN Address 3")
            DixRiseFallSelectorlist.Add("6 - CAN Address 4")
            DixRiseFallSelectorlist.Add("7 - CW flag")
            DixRiseFallSelectorlist.Add("8 - CCW flag")
            DixRiseFallSelectorlist.Add("9 - CW 0 power disable")
            DixRiseFallSelectorlist.Add("10 - CW 2 quickstop")
            DixRiseFallSelectorlist.Add("11 - CW 6 power disable")
            DixRiseFallSelectorlist.Add("12 - CW 7 power disable")
            DixRiseFallSelectorlist.Add("13 - CW 15 power enable")
            DixRiseFallSelectorlist.Add("14 - DC brake ON")
            DixRiseFallSelectorlist.Add("15 - DC brake OFF")
            DixRiseFallSelectorlist.Add("16 - Error reset")
            DixRiseFallSelectorlist.Add("17 - Home switch engage")
            DixRiseFallSelectorlist.Add("18 - Home switch disengage")
            DixRiseFallSelectorlist.Add("19 - Left limit switch engage")
            DixRiseFallSelectorlist.Add("20 - Left limit switch disengage")
            DixRiseFallSelectorlist.Add("21 - Modbus address 1")
            DixRiseFallSelectorlist.Add("22 - Modbus address 2")
            DixRiseFallSelectorlist.Add("23 - Modbus address 3")
            DixRiseFallSelectorlist.Add("24 - Modbus address 4")
            DixRiseFallSelectorlist.Add("25 - PB check ON")
            DixRiseFallSelectorlist.Add("26 - PB check OFF")
            DixRiseFallSelectorlist.Add("27 - Position reset")
            DixRiseFallSelectorlist.Add("28 - Power disable and speed zero")
            DixRiseFallSelectorlist.Add("29 - Power disable and torque zero")
            DixRiseFallSelectorlist.Add("30 - Power and speed 1")
            DixRiseFallSelectorlist.Add("31 - Power and speed 2")
            DixRiseFallSelectorlist.Add("32 - Power and speed 3")
            DixRiseFallSelectorlist.Add("33 - Power and speed 4")
            DixRiseFallSelectorlist.Add("34 - Power and position 1")
            DixRiseFallSelectorlist.Add("35 - Power and position 2")
            DixRiseFallSelectorlist.Add("36 - Power and position 3")
            DixRiseFallSelectorlist.Add("37 - Power and position 4")
            DixRiseFallSelectorlist.Add("38 - Power and torque 1")
            DixRiseFallSelectorlist.Add("39 - Power and torque 2")
            DixRiseFallSelectorlist.Add("40 - Power and torque 3")
            DixRiseFallSelectorlist.Add("41 - Power and torque 4")
            DixRiseFallSelectorlist.Add("42 - Ready signal ON")
            DixRiseFallSelectorlist.Add("43 - Ready signal OFF")
            DixRiseFallSelectorlist.Add("44 - Right limit switch engage")
            DixRiseFallSelectorlist.Add("45 - Right limit switch disengage")
            DixRiseFallSelectorlist.Add("46 - STO ON")
            DixRiseFallSelectorlist.Add("47 - STO ON and CW 15")
            DixRiseFallSelectorlist.Add("48 - STO OFF")
            DixRiseFallSelectorlist.Add("49 - Speed zero")
            DixRiseFallSelectorlist.Add("50 - Torque zero")
            ' Location is set before Width so that, when the width change raises SizeChanged,
            ' ComboBox_SizeChanged draws the green frame around the box at its new place.
            ComboBox.DropDownWidth = 240
            ComboBox.Location = New Point(70, 8)
            ComboBox.Width = 180
            For Each item In DixRiseFallSelectorlist
                ComboBox.Items.Add(item)
            Next

        ElseIf Str = "output 1 selector" Or Str = "output 2 selector" Then
            ' Seventeen entries with no named table in SendComboValue; for rows named
            ' "Output1Selector" or "Output2Selector", MemComboIndex counts the entries and the
            ' fallback sends the selected position.
            Dim OutputiSelectorlist As New List(Of String)
            OutputiSelectorlist.Add("0 - Unused")
            OutputiSelectorlist.Add("1 - DS 402 - Drive OK")
            OutputiSelectorlist.Add("2 - Target reached")
            OutputiSelectorlist.Add("3 - Torque limit reached")
            OutputiSelectorlist.Add("4 - DS 402 - Fault")
            OutputiSelectorlist.Add("5 - STO enable NOT ok")
            OutputiSelectorlist.Add("6 - Overcurrent")
            OutputiSelectorlist.Add("7 - Overvoltage")
            OutputiSelectorlist.Add("8 - Overtemperature")
            OutputiSelectorlist.Add("9 - Overcurrent - negative")
            OutputiSelectorlist.Add("10 - Overvoltage - negative")
            OutputiSelectorlist.Add("11 - Overtemperature - negative")
            OutputiSelectorlist.Add("12 - Power active")
            OutputiSelectorlist.Add("13 - On")
            OutputiSelectorlist.Add("14 - Off")
            OutputiSelectorlist.Add("15 - Fast blink")
            OutputiSelectorlist.Add("16 - Slow blink")
            ComboBox.DropDownWidth = 200
            For Each item In OutputiSelectorlist
                ComboBox.Items.Add(item)
            Next

        ElseIf Str = "aux pwm out 1 sel" Or Str = "aux pwm out 2 sel" Then
            ' The leading numbers here are not the codes. SendComboValue and SetComboValue map by
            ' entry text, so "5 - Selector unused" goes out as 0 and "0 - Brake" as 1.
            Dim AuxPwmOutSellist As New List(Of String)
            AuxPwmOutSellist.Add("0 - Brake")
            AuxPwmOutSellist.Add("1 - Brake 2")
            AuxPwmOutSellist.Add("2 - General use 1")
            AuxPwmOutSellist.Add("3 - General use 2")
            AuxPwmOutSellist.Add("4 - Resistor brake")
            AuxPwmOutSellist.Add("5 - Selector unused")
            AuxPwmOutSellist.Add("6 - Zero set point")
            ComboBox.DropDownWidth = 150
            For Each item In AuxPwmOutSellist
                ComboBox.Items.Add(item)
            Next

        ElseIf Str = "modes of operation" Then
            ' Shown as 1 to 4, but under the name "ModesofOperation1" SendComboValue sends 1, 4, 3
            ' and -2 for the four positions.
            Dim ModesofOperationlist As New List(Of String)
            ModesofOperationlist.Add("1 - Position control")
            ModesofOperationlist.Add("2 - Torque control")
            ModesofOperationlist.Add("3 - Speed control")
            ModesofOperationlist.Add("4 - Voltage control")
            ComboBox.DropDownWidth = 130
            For Each item In ModesofOperationlist
                ComboBox.Items.Add(item)
            Next
        ElseIf Str = "selector 1" Or Str = "selector 2" Then
            ' Under the names "Selector1" and "Selector2", positions 0 to 5 are sent as 0, 5, 3,
            ' 4, 6 and 7, so the leading numbers are not the codes.
            Dim Selector1list As New List(Of String)

            Selector1list.Add("0 - Not used")
            Selector1list.Add("1 - Target speed")
            Selector1list.Add("2 - Target position")
            Selector1list.Add("3 - Target torque")
            Selector1list.Add("4 - Target voltage")
            Selector1list.Add("5 - Torque limit")
            ComboBox.DropDownWidth = 130
            For Each item In Selector1list
                ComboBox.Items.Add(item)
            Next
        ElseIf Str = "pid tuning type selector" Then
            ' Three entries; "PIDtuningtypeselector" is counted by MemComboIndex, so the fallback
            ' sends the position 0 to 2.
            Dim PIDtuningList As New List(Of String)
            PIDtuningList.Add("0 - Idle")
            PIDtuningList.Add("1 - ID tune")
            PIDtuningList.Add("2 - IQ tune")
            ComboBox.DropDownWidth = 120
            For Each item In PIDtuningList
                ComboBox.Items.Add(item)
            Next
        ElseIf Str = "motor type" Then
            ' Under the name "MotorType", position 2 ("2 - Brushless") is sent as 10, while
            ' positions 0 and 1 are sent unchanged.
            Dim MotorTypeList As New List(Of String)
            MotorTypeList.Add("0 - Non-standard")
            MotorTypeList.Add("1 - DC")
            MotorTypeList.Add("2 - Brushless")
            ComboBox.DropDownWidth = 120
            For Each item In MotorTypeList
                ComboBox.Items.Add(item)
            Next
        ElseIf Str = "brake 1 mode sel" Or Str = "brake 2 mode sel" Then

            Dim BrakeModeSelList As New List(Of String)

            BrakeModeSelList.Add("0 - Brake operating under DS402")
            BrakeModeSelList.Add("1 - Brake operating with power disabled")
            BrakeModeSelList.Add("2 - Brake operating with speed 0")
            ' Only the last width assignment, 240, stays in effect; each change of width raises
            ' SizeChanged and places the frame again.
            ComboBox.Width = 1000
            ComboBox.Width = 240
            ComboBox.DropDownWidth = 240

            For Each item In BrakeModeSelList
                ComboBox.Items.Add(item)
            Next
        ElseIf Str = "set point selector" Then
            ' Four entries; "Setpointselectorbox" is counted by MemComboIndex, so the fallback
            ' sends the selected position.
            Dim SetPointSelectorlist As New List(Of String)
            SetPointSelectorlist.Add("0 - CANopen/Modbus")
            SetPointSelectorlist.Add("1 - Analog input")
            SetPointSelectorlist.Add("2 - Digital input")
            SetPointSelectorlist.Add("3 - Both Analog/digital input")
            ComboBox.DropDownWidth = 180
            For Each item In SetPointSelectorlist
                ComboBox.Items.Add(item)
            Next
        ElseIf (Str = "pariti" Or Str = "modbus parity") Or Str = "parity" Then
            ' Three captions share this list. The parity tables send the order None, Odd, Even in
            ' reverse, as 2, 1 and 0.
            Dim ModbusParitylist As New List(Of String)
            ModbusParitylist.Add("None")
            ModbusParitylist.Add("Odd")
            ModbusParitylist.Add("Even")
            For Each item In ModbusParitylist
                ComboBox.Items.Add(item)
            Next

        ElseIf Str = "modbus char number" Then
            ' Listed from 8 down to 5, so position and value differ; a row whose name
            ' MemComboIndex does not count sends the entry text itself, for example "7" at
            ' position 1.
            Dim ModbusCharNumberlist As New List(Of String)
            ModbusCharNumberlist.Add("8")
            ModbusCharNumberlist.Add("7")
            ModbusCharNumberlist.Add("6")
            ModbusCharNumberlist.Add("5")

            For Each item In ModbusCharNumberlist
                ComboBox.Items.Add(item)
            Next
        ElseIf Str = "modbus stops" Then
            ' Two entries whose text is the value; on a row whose name is not counted, the
            ' fallback sends "1" or "2" as text.
            Dim ModbusStopslist As New List(Of String)

            ModbusStopslist.Add("1")
            ModbusStopslist.Add("2")


            For Each item In ModbusStopslist
                ComboBox.Items.Add(item)
            Next

        ElseIf Str = "modbus baud rate" Then
            ' Under "Modbusbaudrate", or a parent named "CModbusbaudrate", positions 0 to 3 are
            ' sent as the rate itself, 19200 up to 115200.
            Dim ModbusBaudratelist As New List(Of String)
            ModbusBaudratelist.Add("19200")
            ModbusBaudratelist.Add("38400")
            ModbusBaudratelist.Add("57600")
            ModbusBaudratelist.Add("115200")
            For Each item In ModbusBaudratelist
                ComboBox.Items.Add(item)
            Next

        ElseIf (Str = "can bitrate index") Then
            ' Under "CANbitrate", or a parent named "CCANbitrate", positions 0 to 5 are sent as
            ' the codes 2, 3, 5, 6, 7 and 9.
            Dim CANBitrateIndex As New List(Of String)
            CANBitrateIndex.Add("20 kbit/s")
            CANBitrateIndex.Add("50 kbit/s")
            CANBitrateIndex.Add("125 kbit/s")
            CANBitrateIndex.Add("250 kbit/s")
            CANBitrateIndex.Add("500 kbit/s")
            CANBitrateIndex.Add("1 Mbit/s")
            For Each item In CANBitrateIndex
                ComboBox.Items.Add(item)
            Next
        ElseIf Str = "can bit rate" Then
            ' Same six rates and order as the list above, reached through a second caption.
            Dim CANBitrate As New List(Of String)
            CANBitrate.Add("20 kbit/s")
            CANBitrate.Add("50 kbit/s")
            CANBitrate.Add("125 kbit/s")
            CANBitrate.Add("250 kbit/s")
            CANBitrate.Add("500 kbit/s")
            CANBitrate.Add("1 Mbit/s")

            For Each item In CANBitrate
                ComboBox.Items.Add(item)
            Next
        End If

    End Sub


    ''' <summary>
    ''' Returns the current item count for the listed names and 0 for every other name.
    ''' SendComboValue's fallback compares this count with the selected position to decide between
    ''' sending the position and sending the entry text. The count includes entries appended by
    ''' SetComboValue, so it grows as unknown values arrive.
    ''' </summary>
    Public Function MemComboIndex(ByVal Comboname As String) As Integer
        If Comboname = "EncoderType" Then
            Return ComboBox.Items.Count
        ElseIf Comboname = "Setpointselectorbox" Then
            Return ComboBox.Items.Count
        ElseIf Comboname = "PIDtuningtypeselector" Then
            Return ComboBox.Items.Count
        ElseIf Comboname = "Output1Selector" Or Comboname = "Output2Selector" Then
            Return ComboBox.Items.Count
        ElseIf Comboname = "Brake1ModeSel" Or Comboname = "BrakeModeSel2" Then
            Return ComboBox.Items.Count
        ElseIf Comboname = "DI1RiseSelbox" Or Comboname = "DI1FallSelbox" Or Comboname = "DI2RiseSelbox" Or Comboname = "DI2FallSelbox" Or Comboname = "DI3RiseSelbox" Or Comboname = "DI3FallSelbox" Or Comboname = "DI4RiseSelbox" Or Comboname = "DI4FallSelbox" Or Comboname = "DI5RiseSelbox" Or Comboname = "DI5FallSelbox" Then
            Return ComboBox.Items.Count
        End If
        ' Every other name counts as 0, which makes the fallback send the entry text for any real
        ' selection.
        Return 0
    End Function


    ''' <summary>
    ''' Sets the selection from a code through SetComboValue and discards its return value.
    ''' </summary>
    Public Sub Value(ByVal Value As String)
        SetComboValue(Value)
    End Sub

    ''' <summary>
    ''' Returns the selected entry's text, or Nothing when no entry is selected; integer entries
    ''' appended by DigInputValueSet come back as their digits.
    ''' </summary>
    Public Function GetValue() As String
        Return CType(ComboBox.SelectedItem, String)
    End Function
    ''' <summary>
    ''' Returns the row's listed name, the same text the selection handler uses as the parameter
    ''' name when it writes.
    ''' </summary>
    Public Function GetName() As String
        Return NameinList.Text
    End Function


    ''' <summary>
    ''' Converts the current selection into the code string to send. Numbers assigned to Value
    ''' become their decimal text, so 19200 becomes "19200". In each named table, a position outside
    ''' the known ones falls back to the entry text, which is how values appended by SetComboValue
    ''' round-trip; with no selection that fallback yields Nothing.
    ''' </summary>
    Public Function SendComboValue() As String
        Dim Value As String = ""
        ' An empty Control.Text switches to the parent-name keys, which start with "C" but
        ' otherwise match the Control.Text cases further down.
        If Control.Text = "" Then
            Select Case ComboBox.Parent.Name
                Case "CModbusbaudrate"
                    ' Positions 0 to 3 follow the list order 19200, 38400, 57600, 115200; an
                    ' appended rate such as "9600" at position 4 is sent as its own text.
                    If ComboBox.SelectedIndex = 0 Then
                        Value = 19200
                    ElseIf ComboBox.SelectedIndex = 1 Then
                        Value = 38400
                    ElseIf ComboBox.SelectedIndex = 2 Then
                        Value = 57600
                    ElseIf ComboBox.SelectedIndex = 3 Then
                        Value = 115200
                    Else
                        Value = ComboBox.SelectedItem

                    End If

                Case "CModbusParity"


                    ' Reverses the list order: "Even" at position 2 sends 0, "Odd" sends 1, and
                    ' "None" at position 0 sends 2.
                    If ComboBox.SelectedIndex = 2 Then
                        Value = 0
                    ElseIf ComboBox.SelectedIndex = 1 Then
                        Value = 1
                    ElseIf ComboBox.SelectedIndex = 0 Then
                        Value = 2
                    Else
                        Value = ComboBox.SelectedItem

                    End If
                Case "CCANbitrate"
                    ' Maps 20 kbit/s to 2, 50 to 3, 125 to 5, 250 to 6, 500 to 7 and 1 Mbit/s to
                    ' 9, the inverse of the CCANbitrate table in SetComboValue.
                    If ComboBox.SelectedIndex = 0 Then
                        Value = 2
                    ElseIf ComboBox.SelectedIndex = 1 Then
                        Value = 3
                    ElseIf ComboBox.SelectedIndex = 2 Then
                        Value = 5
                    ElseIf ComboBox.SelectedIndex = 3 Then
                        Value = 6
                    ElseIf ComboBox.SelectedIndex = 4 Then
                        Value = 7
                    ElseIf ComboBox.SelectedIndex = 5 Then
                        Value = 9
                    Else
                        Value = ComboBox.SelectedItem

                    End If
                Case Else
                    ' Sends the bare position, for example "2"; with no selection the result is
                    ' "-1".
                    Try
                        Value = ComboBox.SelectedIndex
                    Catch ex As Exception
                        MsgBox("Error message:" & vbCrLf & ex.Message)

                    End Try

            End Select


        Else
            Select Case Control.Text

                Case "MotorType"
                    ' Positions 0 and 1 keep their number and position 2 is sent as 10, matching
                    ' the reverse table in SetComboValue.
                    If ComboBox.SelectedIndex = 0 Then
                        Value = 0
                    ElseIf ComboBox.SelectedIndex = 1 Then
                        Value = 1
                    ElseIf ComboBox.SelectedIndex = 2 Then
                        Value = 10
                    Else
                        Value = ComboBox.SelectedItem

                    End If
                Case "AuxPwmOut1Sel"

                    ' Matched by entry text rather than by position, so the table still holds if
                    ' the list order changes; the number in the text differs from the code, so "1
                    ' - Brake 2" sends 6.
                    If ComboBox.SelectedItem = "5 - Selector unused" Then
                        Value = 0
                    ElseIf ComboBox.SelectedItem = "0 - Brake" Then
                        Value = 1
                    ElseIf ComboBox.SelectedItem = "1 - Brake 2" Then
                        Value = 6
                    ElseIf ComboBox.SelectedItem = "6 - Zero set point" Then
                        Value = 2
                    ElseIf ComboBox.SelectedItem = "2 - General use 1" Then
                        Value = 4
                    ElseIf ComboBox.SelectedItem = "3 - General use 2" Then
                        Value = 5
                    ElseIf ComboBox.SelectedItem = "4 - Resistor brake" Then
                        Value = 3
                    Else
                        Value = ComboBox.SelectedItem
                    End If
                Case "AuxPwmOut2Sel"

                    ' Same text-to-code table as AuxPwmOut1Sel; both blocks and their counterparts
                    ' in SetComboValue have to change together.
                    If ComboBox.SelectedItem = "5 - Selector unused" Then
                        Value = 0
                    ElseIf ComboBox.SelectedItem = "0 - Brake" Then
                        Value = 1
                    ElseIf ComboBox.SelectedItem = "1 - Brake 2" Then
                        Value = 6
                    ElseIf ComboBox.SelectedItem = "6 - Zero set point" Then
                        Value = 2
                    ElseIf ComboBox.SelectedItem = "2 - General use 1" Then
                        Value = 4
                    ElseIf ComboBox.SelectedItem = "3 - General use 2" Then
                        Value = 5
                    ElseIf ComboBox.SelectedItem = "4 - Resistor brake" Then
                        Value = 3
                    Else
                        Value = ComboBox.SelectedItem
                    End If
                ' The ten DI1 to DI5 rise and fall names all get their code from
                ' DigInputValueRead, which translates by entry text rather than by position.
                Case "DI1RiseSelbox"
                    Value = DigInputValueRead()
                Case "DI1FallSelbox"
                    Value = DigInputValueRead()
                Case "DI2RiseSelbox"
                    Value = DigInputValueRead()
                Case "DI2FallSelbox"
                    Value = DigInputValueRead()
                Case "DI3RiseSelbox"
                    Value = DigInputValueRead()
                Case "DI3FallSelbox"
                    Value = DigInputValueRead()
                Case "DI4RiseSelbox"
                    Value = DigInputValueRead()
                Case "DI4FallSelbox"
                    Value = DigInputValueRead()
                Case "DI5RiseSelbox"
                    Value = DigInputValueRead()
                Case "DI5FallSelbox"
                    Value = DigInputValueRead()
                Case "ModesofOperation1"

                    ' Position 0 sends 1, position 1 sends 4, position 2 sends 3 and position 3
                    ' sends -2, so the entry shown as "2 - Torque control" goes out as 4.
                    If ComboBox.SelectedIndex = 0 Then
                        Value = 1
                    ElseIf ComboBox.SelectedIndex = 1 Then
                        Value = 4
                    ElseIf ComboBox.SelectedIndex = 2 Then
                        Value = 3
                    ElseIf ComboBox.SelectedIndex = 3 Then
                        Value = -2
                    Else
                        Value = ComboBox.SelectedItem

                    End If
                Case "Selector1"
                    ' Position 1 ("1 - Target speed") sends 5 and position 5 ("5 - Torque limit")
                    ' sends 7; only position 0 keeps its own number.
                    If ComboBox.SelectedIndex = 0 Then
                        Value = 0
                    ElseIf ComboBox.SelectedIndex = 1 Then
                        Value = 5
                    ElseIf ComboBox.SelectedIndex = 2 Then
                        Value = 3
                    ElseIf ComboBox.SelectedIndex = 3 Then
                        Value = 4
                    ElseIf ComboBox.SelectedIndex = 4 Then
                        Value = 6
                    ElseIf ComboBox.SelectedIndex = 5 Then
                        Value = 7
                    Else
                        Value = ComboBox.SelectedItem

                    End If
                Case "Selector2"
                    ' Same position-to-code table as Selector1; SetComboValue holds the reverse of
                    ' both.
                    If ComboBox.SelectedIndex = 0 Then
                        Value = 0
                    ElseIf ComboBox.SelectedIndex = 1 Then
                        Value = 5
                    ElseIf ComboBox.SelectedIndex = 2 Then
                        Value = 3
                    ElseIf ComboBox.SelectedIndex = 3 Then
                        Value = 4
                    ElseIf ComboBox.SelectedIndex = 4 Then
                        Value = 6
                    ElseIf ComboBox.SelectedIndex = 5 Then
                        Value = 7
                    Else
                        Value = ComboBox.SelectedItem

                    End If
                Case "Modbusbaudrate"
                    ' Same rates as the CModbusbaudrate case above, used when Control.Text names
                    ' the row.
                    If ComboBox.SelectedIndex = 0 Then
                        Value = 19200
                    ElseIf ComboBox.SelectedIndex = 1 Then
                        Value = 38400
                    ElseIf ComboBox.SelectedIndex = 2 Then
                        Value = 57600
                    ElseIf ComboBox.SelectedIndex = 3 Then
                        Value = 115200
                    Else
                        Value = ComboBox.SelectedItem

                    End If
                Case "Pariti"
                    ' Same reversed parity order as CModbusParity, so "None" at position 0 sends
                    ' 2.
                    If ComboBox.SelectedIndex = 0 Then
                        Value = 2
                    ElseIf ComboBox.SelectedIndex = 1 Then
                        Value = 1
                    ElseIf ComboBox.SelectedIndex = 2 Then
                        Value = 0
                    Else
                        Value = ComboBox.SelectedItem
                    End If
                Case "CANbitrate"
                    ' Same CAN table as the CCANbitrate case, so position 3 ("250 kbit/s") sends
                    ' 6.
                    If ComboBox.SelectedIndex = 0 Then
                        Value = 2
                    ElseIf ComboBox.SelectedIndex = 1 Then
                        Value = 3
                    ElseIf ComboBox.SelectedIndex = 2 Then
                        Value = 5
                    ElseIf ComboBox.SelectedIndex = 3 Then
                        Value = 6
                    ElseIf ComboBox.SelectedIndex = 4 Then
                        Value = 7
                    ElseIf ComboBox.SelectedIndex = 5 Then
                        Value = 9
                    Else
                        Value = ComboBox.SelectedItem

                    End If
                Case Else

                    ' For a name counted by MemComboIndex, any real selection passes, because the
                    ' count is at least position + 1, and the position is sent: EncoderType with 6
                    ' entries at position 3 sends "3". For a name that is not counted, the count
                    ' is 0, so a selection sends the entry text instead, while no selection
                    ' (position -1) gives 0 >= 0 and sends "-1".
                    If MemComboIndex(Control.Text) >= ComboBox.SelectedIndex + 1 Then
                        Value = CType(ComboBox.SelectedIndex, String)
                    Else
                        Value = ComboBox.SelectedItem
                    End If

            End Select
        End If
        Return Value
    End Function


    ''' <summary>
    ''' Selects the entry for an incoming code, the reverse of SendComboValue, and returns the code
    ''' unchanged. An empty string does nothing. In the named tables, a non-numeric value makes the
    ''' Double conversion throw out of this method. A numeric code with no known entry is added as a
    ''' text entry and selected, so a baud rate of 9600 appends "9600", which SendComboValue later
    ''' sends back as "9600". Each selection change raises SelectedIndexChanged, whose handler
    ''' writes the value back unless Form1.ReadAllOn or Form1.IsLoadingfile is True or
    ''' RemoveEventCombo was called first.
    ''' </summary>
    Public Function SetComboValue(ByVal value As String) As String
        If Not value = "" Then

            If value = "-" Then
                ' No code table applies; the text is set directly and "-" is returned as given.
                Me.ComboBox.Text = "-"
            ElseIf Control.Text = "" Then
                ' As in SendComboValue, an empty Control.Text switches to the parent-name keys.
                Select Case ComboBox.Parent.Name
                    Case "CModbusbaudrate"
                        ' Converting to Double compares the code numerically; the four known rates
                        ' select positions 0 to 3 in ascending order.
                        If CType(value, Double) = 19200 Then
                            ComboBox.SelectedIndex = 0
                        ElseIf CType(value, Double) = 38400 Then
                            ComboBox.SelectedIndex = 1
                        ElseIf CType(value, Double) = 57600 Then
                            ComboBox.SelectedIndex = 2
                        ElseIf CType(value, Double) = 115200 Then
                            ComboBox.SelectedIndex = 3
                        Else
                            ' An unknown rate is added only once: a later call with the same text
                            ' finds the entry appended earlier and selects it.
                            If ComboBox.Items.Contains(CType(value, String)) Then
                                ComboBox.SelectedItem = CType(value, String)
                            Else
                                ComboBox.Items.Add(CType(value, String))
                                ComboBox.SelectedItem = CType(value, String)
                            End If
                        End If

                    Case "CModbusParity"
                        ' Reverse of the parity table in SendComboValue: code 0 selects "Even" at
                        ' position 2 and code 2 selects "None" at position 0.
                        If CType(value, Double) = 0 Then
                            ComboBox.SelectedIndex = 2
                        ElseIf CType(value, Double) = 1 Then
                            ComboBox.SelectedIndex = 1
                        ElseIf CType(value, Double) = 2 Then
                            ComboBox.SelectedIndex = 0
                        Else
                            If ComboBox.Items.Contains(CType(value, String)) Then
                                ComboBox.SelectedItem = CType(value, String)
                            Else
                                ComboBox.Items.Add(CType(value, String))
                                ComboBox.SelectedItem = CType(value, String)
                            End If
                        End If
                    Case "CCANbitrate"
                        ' Code 6 selects position 3 ("250 kbit/s"); this table has to stay the
                        ' inverse of the CCANbitrate table in SendComboValue.
                        If CType(value, Double) = 2 Then
                            ComboBox.SelectedIndex = 0
                        ElseIf CType(value, Double) = 3 Then
                            ComboBox.SelectedIndex = 1
                        ElseIf CType(value, Double) = 5 Then
                            ComboBox.SelectedIndex = 2
                        ElseIf CType(value, Double) = 6 Then
                            ComboBox.SelectedIndex = 3
                        ElseIf CType(value, Double) = 7 Then
                            ComboBox.SelectedIndex = 4
                        ElseIf CType(value, Double) = 9 Then
                            ComboBox.SelectedIndex = 5
                        Else
                            If ComboBox.Items.Contains(CType(value, String)) Then
                                ComboBox.SelectedItem = CType(value, String)
                            Else
                                ComboBox.Items.Add(CType(value, String))
                                ComboBox.SelectedItem = CType(value, String)
                            End If
                        End If
                    Case Else
                        ' Treats the code as a position. A non-numeric or out-of-range value
                        ' throws, the message box reports it, and the value is then added as a
                        ' text entry and selected, so "7" on a six-entry list becomes a seventh
                        ' entry.
                        Try
                            ComboBox.SelectedIndex = CType(value, Int32)
                        Catch ex As Exception
                            MsgBox("Error message:" & vbCrLf & ex.Message)
                            If ComboBox.Items.Contains(CType(value, String)) Then
                                ComboBox.SelectedItem = CType(value, String)
                            Else
                                ComboBox.Items.Add(CType(value, String))
                                ComboBox.SelectedItem = CType(value, String)
                            End If
                        End Try
                End Select


            Else
                Select Case Control.Text

                    ' Code 10 selects "2 - Brushless"; any code other than 0, 1 and 10 is added as
                    ' a new entry.
                    Case "MotorType"
                        If CType(value, Double) = 0 Then
                            ComboBox.SelectedIndex = 0
                        ElseIf CType(value, Double) = 1 Then
                            ComboBox.SelectedIndex = 1
                        ElseIf CType(value, Double) = 10 Then
                            ComboBox.SelectedIndex = 2
                        Else
                            If ComboBox.Items.Contains(CType(value, String)) Then
                                ComboBox.SelectedItem = CType(value, String)
                            Else
                                ComboBox.Items.Add(CType(value, String))
                                ComboBox.SelectedItem = CType(value, String)
                            End If
                        End If
                    Case "AuxPwmOut1Sel"

                        ' Selects by entry text, so position does not matter; code 6 selects "1 -
                        ' Brake 2" and code 2 selects "6 - Zero set point".
                        If CType(value, Double) = 0 Then
                            ComboBox.SelectedItem = "5 - Selector unused"
                        ElseIf CType(value, Double) = 1 Then
                            ComboBox.SelectedItem = "0 - Brake"
                        ElseIf CType(value, Double) = 6 Then
                            ComboBox.SelectedItem = "1 - Brake 2"
                        ElseIf CType(value, Double) = 2 Then
                            ComboBox.SelectedItem = "6 - Zero set point"
                        ElseIf CType(value, Double) = 4 Then
                            ComboBox.SelectedItem = "2 - General use 1"
                        ElseIf CType(value, Double) = 5 Then
                            ComboBox.SelectedItem = "3 - General use 2"
                        ElseIf CType(value, Double) = 3 Then
                            ComboBox.SelectedItem = "4 - Resistor brake"
                        Else
                            If ComboBox.Items.Contains(CType(value, String)) Then
                                ComboBox.SelectedItem = CType(value, String)
                            Else
                                ComboBox.Items.Add(CType(value, String))
                                ComboBox.SelectedItem = CType(value, String)
                            End If
                        End If
                    Case "AuxPwmOut2Sel"

                        ' Same code-to-text table as AuxPwmOut1Sel.
                        If CType(value, Double) = 0 Then
                            ComboBox.SelectedItem = "5 - Selector unused"
                        ElseIf CType(value, Double) = 1 Then
                            ComboBox.SelectedItem = "0 - Brake"
                        ElseIf CType(value, Double) = 6 Then
                            ComboBox.SelectedItem = "1 - Brake 2"
                        ElseIf CType(value, Double) = 2 Then
                            ComboBox.SelectedItem = "6 - Zero set point"
                        ElseIf CType(value, Double) = 4 Then
                            ComboBox.SelectedItem = "2 - General use 1"
                        ElseIf CType(value, Double) = 5 Then
                            ComboBox.SelectedItem = "3 - General use 2"
                        ElseIf CType(value, Double) = 3 Then
                            ComboBox.SelectedItem = "4 - Resistor brake"
                        Else
                            If ComboBox.Items.Contains(CType(value, String)) Then
                                ComboBox.SelectedItem = CType(value, String)
                            Else
                                ComboBox.Items.Add(CType(value, String))
                                ComboBox.SelectedItem = CType(value, String)
                            End If
                        End If
                    ' The code goes through DigInputValueSet, which picks the entry by its text; a
                    ' non-numeric value throws in the Int32 conversion.
                    Case "DI1RiseSelbox"
                        DigInputValueSet(ComboBox, CType(value, Int32))
                    Case "DI1FallSelbox"
                        DigInputValueSet(ComboBox, CType(value, Int32))
                    Case "DI2RiseSelbox"
                        DigInputValueSet(ComboBox, CType(value, Int32))
                    Case "DI2FallSelbox"
                        DigInputValueSet(ComboBox, CType(value, Int32))
                    Case "DI3RiseSelbox"
                        DigInputValueSet(ComboBox, CType(value, Int32))
                    Case "DI3FallSelbox"
                        DigInputValueSet(ComboBox, CType(value, Int32))
                    Case "DI4RiseSelbox"
                        DigInputValueSet(ComboBox, CType(value, Int32))
                    Case "DI4FallSelbox"
                        DigInputValueSet(ComboBox, CType(value, Int32))
                    Case "DI5RiseSelbox"
                        DigInputValueSet(ComboBox, CType(value, Int32))
                    Case "DI5FallSelbox"
                        DigInputValueSet(ComboBox, CType(value, Int32))
                    Case "ModesofOperation1"
                        ' Code 4 selects position 1 and -2 selects position 3, the inverse of
                        ' SendComboValue.
                        If CType(value, Double) = 1 Then  'Position
                            ComboBox.SelectedIndex = 0
                        ElseIf CType(value, Double) = 4 Then 'trq
                            ComboBox.SelectedIndex = 1
                        ElseIf CType(value, Double) = 3 Then 'spd
                            ComboBox.SelectedIndex = 2
                        ElseIf CType(value, Double) = -2 Then 'voltage
                            ComboBox.SelectedIndex = 3
                        Else
                            If ComboBox.Items.Contains(CType(value, String)) Then
                                ComboBox.SelectedItem = CType(value, String)
                            Else
                                ComboBox.Items.Add(CType(value, String))
                                ComboBox.SelectedItem = CType(value, String)
                            End If
                        End If
                        ' Runs after the selection in every case, unknown codes included, and
                        ' passes the code string as it was received.
                        ControlPanel.SetControlPanelModes(value)
                    Case "Selector1"
                        ' Code 5 selects position 1 and code 7 selects position 5, the inverse of
                        ' the Selector1 table in SendComboValue.
                        If CType(value, Double) = 0 Then
                            ComboBox.SelectedIndex = 0
                        ElseIf CType(value, Double) = 5 Then
                            ComboBox.SelectedIndex = 1
                        ElseIf CType(value, Double) = 3 Then
                            ComboBox.SelectedIndex = 2
                        ElseIf CType(value, Double) = 4 Then
                            ComboBox.SelectedIndex = 3
                        ElseIf CType(value, Double) = 6 Then
                            ComboBox.SelectedIndex = 4
                        ElseIf CType(value, Double) = 7 Then
                            ComboBox.SelectedIndex = 5
                        Else
                            If ComboBox.Items.Contains(CType(value, String)) Then
                                ComboBox.SelectedItem = CType(value, String)
                            Else
                                ComboBox.Items.Add(CType(value, String))
                                ComboBox.SelectedItem = CType(value, String)
                            End If
                        End If
                    Case "Selector2"
                        ' Same code table as Selector1.
                        If CType(value, Double) = 0 Then
                            ComboBox.SelectedIndex = 0
                        ElseIf CType(value, Double) = 5 Then
                            ComboBox.SelectedIndex = 1
                        ElseIf CType(value, Double) = 3 Then
                            ComboBox.SelectedIndex = 2
                        ElseIf CType(value, Double) = 4 Then
                            ComboBox.SelectedIndex = 3
                        ElseIf CType(value, Double) = 6 Then
                            ComboBox.SelectedIndex = 4
                        ElseIf CType(value, Double) = 7 Then
                            ComboBox.SelectedIndex = 5
                        Else
                            If ComboBox.Items.Contains(CType(value, String)) Then
                                ComboBox.SelectedItem = CType(value, String)
                            Else
                                ComboBox.Items.Add(CType(value, String))
                                ComboBox.SelectedItem = CType(value, String)
                            End If
                        End If
                    Case "Modbusbaudrate"
                        ' Same rate table as the CModbusbaudrate case, for rows named by
                        ' Control.Text.
                        If CType(value, Double) = 19200 Then
                            ComboBox.SelectedIndex = 0
                        ElseIf CType(value, Double) = 38400 Then
                            ComboBox.SelectedIndex = 1
                        ElseIf CType(value, Double) = 57600 Then
                            ComboBox.SelectedIndex = 2
                        ElseIf CType(value, Double) = 115200 Then
                            ComboBox.SelectedIndex = 3
                        Else
                            If ComboBox.Items.Contains(CType(value, String)) Then
                                ComboBox.SelectedItem = CType(value, String)
                            Else
                                ComboBox.Items.Add(CType(value, String))
                                ComboBox.SelectedItem = CType(value, String)
                            End If
                        End If
                    Case "Pariti"
                        ' Same reversed order as CModbusParity, so code 2 selects "None".
                        If CType(value, Double) = 0 Then
                            ComboBox.SelectedIndex = 2
                        ElseIf CType(value, Double) = 1 Then
                            ComboBox.SelectedIndex = 1
                        ElseIf CType(value, Double) = 2 Then
                            ComboBox.SelectedIndex = 0
                        Else
                            If ComboBox.Items.Contains(CType(value, String)) Then
                                ComboBox.SelectedItem = CType(value, String)
                            Else
                                ComboBox.Items.Add(CType(value, String))
                                ComboBox.SelectedItem = CType(value, String)
                            End If
                        End If
                    Case "CANbitrate"
                        ' Same CAN code table as CCANbitrate, so code 9 selects "1 Mbit/s".
                        If CType(value, Double) = 2 Then
                            ComboBox.SelectedIndex = 0
                        ElseIf CType(value, Double) = 3 Then
                            ComboBox.SelectedIndex = 1
                        ElseIf CType(value, Double) = 5 Then
                            ComboBox.SelectedIndex = 2
                        ElseIf CType(value, Double) = 6 Then
                            ComboBox.SelectedIndex = 3
                        ElseIf CType(value, Double) = 7 Then
                            ComboBox.SelectedIndex = 4
                        ElseIf CType(value, Double) = 9 Then
                            ComboBox.SelectedIndex = 5
                        Else
                            If ComboBox.Items.Contains(CType(value, String)) Then
                                ComboBox.SelectedItem = CType(value, String)
                            Else
                                ComboBox.Items.Add(CType(value, String))
                                ComboBox.SelectedItem = CType(value, String)
                            End If
                        End If
                    Case Else
                        Try
                            ' Same position fallback as the parent-name branch, with the same
                            ' message and append when it fails.
                            ComboBox.SelectedIndex = CType(value, Int32)
                        Catch ex As Exception
                            MsgBox("Error message:" & vbCrLf & ex.Message)

                            If ComboBox.Items.Contains(CType(value, String)) Then
                                ComboBox.SelectedItem = CType(value, String)
                            Else
                                ComboBox.Items.Add(CType(value, String))
                                ComboBox.SelectedItem = CType(value, String)
                            End If
                        End Try
                End Select
            End If
        End If

        ' Returns the input as given, also when it was appended as a new entry or shown as "-".
        Return value
    End Function
    ''' <summary>
    ''' Translates the selected DI entry into its code by exact text. The display number and the
    ''' code differ: "30 - Power and speed 1" returns 1 and "9 - CW 0 power disable" returns 15.
    ''' Together with DigInputValueSet, the 51 entries and the codes 0 to 50 form a one-to-one
    ''' table, so a change to either method needs the matching change in the other.
    ''' </summary>
    Public Function DigInputValueRead() As Int32
        Dim Value As Int32 = 0
        Dim selectedItem As String = ""
        ' Both branches read the same property, so a failure on the first read is tried once more
        ' and a second failure propagates.
        Try
            selectedItem = ComboBox.SelectedItem
        Catch ex As Exception
            selectedItem = ComboBox.SelectedItem
        End Try

        ' Matching is on the full string, so an entry whose text is edited in ComboboxItemInsert
        ' no longer matches here and reaches the Case Else below.
        Select Case selectedItem
            Case "0 - Unused"
                Return 0
            Case "30 - Power and speed 1"
                Return 1
            Case "31 - Power and speed 2"
                Return 2
            Case "34 - Power and position 1"
                Return 3
            Case "35 - Power and position 2"
                Return 4
            Case "38 - Power and torque 1"
                Return 5
            Case "39 - Power and torque 2"
                Return 6
            Case "49 - Speed zero"
                Return 7
            Case "50 - Torque zero"
                Return 8
            Case "28 - Power disable and speed zero"
                Return 9
            Case "29 - Power disable and torque zero"
                Return 10
            Case "27 - Position reset"
                Return 11
            Case "13 - CW 15 power enable"
                Return 12
            Case "12 - CW 7 power disable"
                Return 13
            Case "11 - CW 6 power disable"
                Return 14
            Case "9 - CW 0 power disable"
                Return 15
            Case "10 - CW 2 quickstop"
                Return 16
            Case "16 - Error reset"
                Return 17
            Case "42 - Ready signal ON"
                Return 18
            Case "43 - Ready signal OFF"
                Return 19
            Case "19 - Left limit switch engage"
                Return 20
            Case "20 - Left limit switch disengage"
                Return 21
            Case "44 - Right limit switch engage"
                Return 22
            Case "45 - Right limit switch disengage"
                Return 23
            Case "17 - Home switch engage"
                Return 24
            Case "18 - Home switch disengage"
                Return 25
            Case "7 - CW flag"
                Return 26
            Case "8 - CCW flag"
                Return 27
            Case "14 - DC brake ON"
                Return 28
            Case "15 - DC brake OFF"
                Return 29
            Case "46 - STO ON"
                Return 30
            Case "48 - STO OFF"
                Return 31
            Case "21 - Modbus address 1"
                Return 32
            Case "22 - Modbus address 2"
                Return 33
            Case "3 - CAN Address 1"
                Return 34
            Case "4 - CAN Address 2"
                Return 35
            Case "25 - PB check ON"
                Return 36
            Case "26 - PB check OFF"
                Return 37
            Case "47 - STO ON and CW 15"
                Return 38
            Case "1 - Analog 2 range halved"
                Return 39
            Case "2 - Analog 2 range doubled"
                Return 40
            Case "32 - Power and speed 3"
                Return 41
            Case "33 - Power and speed 4"
                Return 42
            Case "36 - Power and position 3"
                Return 43
            Case "37 - Power and position 4"
                Return 44
            Case "40 - Power and torque 3"
                Return 45
            Case "41 - Power and torque 4"
                Return 46
            Case "23 - Modbus address 3"
                Return 47
            Case "24 - Modbus address 4"
                Return 48
            Case "5 - CAN Address 3"
                Return 49
            Case "6 - CAN Address 4"
                Return 50
            ' For the DI names, MemComboIndex returns the current entry count, including appended
            ' entries. Any selected entry not matched above is an appended code and yields that
            ' code, and no selection yields -1.
            Case Else
                If ComboBox.SelectedItem Is Nothing Then
                    Return ComboBox.SelectedIndex
                Else
                    ' The item may be an Int32 appended by DigInputValueSet or a string; both are
                    ' converted through text to Integer, and non-numeric text makes the conversion
                    ' throw.
                    Return CType(CType(ComboBox.SelectedItem, String), Integer)
                End If

        End Select
    End Function

    ''' <summary>
    ''' Selects the DI entry for a numeric code, the inverse of DigInputValueRead: code 1 selects
    ''' "30 - Power and speed 1" and code 15 selects "9 - CW 0 power disable". The target combo is
    ''' passed in rather than taken from the field. A code outside 0 to 50 is added as an Int32
    ''' item, not as text, and selected, so a later call with the same code finds it through
    ''' Contains; code 60 appends 60, and DigInputValueRead then returns 60 for it.
    ''' </summary>
    Public Sub DigInputValueSet(ByVal sender As ComboBox, ByVal data As Int32)
        Select Case data
            Case 0
                sender.SelectedItem = "0 - Unused"
                Exit Sub
            Case 1
                sender.SelectedItem = "30 - Power and speed 1"
                Exit Sub
            Case 2
                sender.SelectedItem = "31 - Power and speed 2"
                Exit Sub
            Case 3
                sender.SelectedItem = "34 - Power and position 1"
                Exit Sub
            Case 4
                sender.SelectedItem = "35 - Power and position 2"
                Exit Sub
            Case 5
                sender.SelectedItem = "38 - Power and torque 1"
                Exit Sub
            Case 6
                sender.SelectedItem = "39 - Power and torque 2"
                Exit Sub
            Case 7
                sender.SelectedItem = "49 - Speed zero"
                Exit Sub
            Case 8
                sender.SelectedItem = "50 - Torque zero"
                Exit Sub
            Case 9
                sender.SelectedItem = "28 - Power disable and speed zero"
                Exit Sub
            Case 10
                sender.SelectedItem = "29 - Power disable and torque zero"
                Exit Sub
            Case 11
                sender.SelectedItem = "27 - Position reset"
                Exit Sub
            Case 12
                sender.SelectedItem = "13 - CW 15 power enable"
                Exit Sub
            Case 13
                sender.SelectedItem = "12 - CW 7 power disable"
                Exit Sub
            Case 14
                sender.SelectedItem = "11 - CW 6 power disable"
                Exit Sub
            Case 15
                sender.SelectedItem = "9 - CW 0 power disable"
                Exit Sub
            Case 16
                sender.SelectedItem = "10 - CW 2 quickstop"
                Exit Sub
            Case 17
                sender.SelectedItem = "16 - Error reset"
                Exit Sub
            Case 18
                sender.SelectedItem = "42 - Ready signal ON"
                Exit Sub
            Case 19
                sender.SelectedItem = "43 - Ready signal OFF"
                Exit Sub
            Case 20
                sender.SelectedItem = "19 - Left limit switch engage"
                Exit Sub
            Case 21
                sender.SelectedItem = "20 - Left limit switch disengage"
                Exit Sub
            Case 22
                sender.SelectedItem = "44 - Right limit switch engage"
                Exit Sub
            Case 23
                sender.SelectedItem = "45 - Right limit switch disengage"
                Exit Sub
            Case 24
                sender.SelectedItem = "17 - Home switch engage"
                Exit Sub
            Case 25
                sender.SelectedItem = "18 - Home switch disengage"
                Exit Sub
            Case 26
                sender.SelectedItem = "7 - CW flag"
                Exit Sub
            Case 27
                sender.SelectedItem = "8 - CCW flag"
                Exit Sub
            Case 28
                sender.SelectedItem = "14 - DC brake ON"
                Exit Sub
            Case 29
                sender.SelectedItem = "15 - DC brake OFF"
                Exit Sub
            Case 30
                sender.SelectedItem = "46 - STO ON"
                Exit Sub
            Case 31
                sender.SelectedItem = "48 - STO OFF"
                Exit Sub
            Case 32
                sender.SelectedItem = "21 - Modbus address 1"
                Exit Sub
            Case 33
                sender.SelectedItem = "22 - Modbus address 2"
                Exit Sub
            Case 34
                sender.SelectedItem = "3 - CAN Address 1"
                Exit Sub
            Case 35
                sender.SelectedItem = "4 - CAN Address 2"
                Exit Sub
            Case 36
                sender.SelectedItem = "25 - PB check ON"
                Exit Sub
            Case 37
                sender.SelectedItem = "26 - PB check OFF"
                Exit Sub
            Case 38
                sender.SelectedItem = "47 - STO ON and CW 15"
                Exit Sub
            Case 39
                sender.SelectedItem = "1 - Analog 2 range halved"
                Exit Sub
            Case 40
                sender.SelectedItem = "2 - Analog 2 range doubled"
                Exit Sub
            Case 41
                sender.SelectedItem = "32 - Power and speed 3"
                Exit Sub
            Case 42
                sender.SelectedItem = "33 - Power and speed 4"
                Exit Sub
            Case 43
                sender.SelectedItem = "36 - Power and position 3"
                Exit Sub
            Case 44
                sender.SelectedItem = "37 - Power and position 4"
                Exit Sub
            Case 45
                sender.SelectedItem = "40 - Power and torque 3"
                Exit Sub
            Case 46
                sender.SelectedItem = "41 - Power and torque 4"
                Exit Sub
            Case 47
                sender.SelectedItem = "23 - Modbus address 3"
                Exit Sub
            Case 48
                sender.SelectedItem = "24 - Modbus address 4"
                Exit Sub
            Case 49
                sender.SelectedItem = "5 - CAN Address 3"
                Exit Sub
            Case 50
                sender.SelectedItem = "6 - CAN Address 4"
                Exit Sub
            Case Else
                If sender.Items.Contains(data) Then
                    sender.SelectedItem = data
                Else
                    sender.Items.Add(data)
                    sender.SelectedItem = data
                End If
        End Select
    End Sub


    ''' <summary>
    ''' Has an empty body; NewEventCombo and RemoveEventCombo attach and detach it together with the
    ''' index handler.
    ''' </summary>
    Private Sub ComboBox_SelectedValueChanged(sender As Object, e As EventArgs) Handles ComboBox.SelectedValueChanged

    End Sub

    ''' <summary>
    ''' Adds one more subscription of each handler on top of the Handles clauses, so calls have to
    ''' be paired with RemoveEventCombo; otherwise the selection handler runs more than once per
    ''' change.
    ''' </summary>
    Public Sub NewEventCombo()

        AddHandler ComboBox.SelectedValueChanged, AddressOf ComboBox_SelectedValueChanged
        AddHandler ComboBox.SelectedIndexChanged, AddressOf ComboBox_SelectedIndexChanged
    End Sub
    ''' <summary>
    ''' Removes one subscription of each handler; ComboBox_SelectedIndexChanged calls it first so
    ''' selection changes made while sending do not re-enter it.
    ''' </summary>
    Public Sub RemoveEventCombo()

        RemoveHandler ComboBox.SelectedValueChanged, AddressOf ComboBox_SelectedValueChanged
        RemoveHandler ComboBox.SelectedIndexChanged, AddressOf ComboBox_SelectedIndexChanged
    End Sub

    ''' <summary>
    ''' Handles a new selection: it frames the combo in green, flashes the frame, and writes the
    ''' converted value unless Form1 is in a bulk read or a file load.
    ''' </summary>
    Private Sub ComboBox_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox.SelectedIndexChanged

        ' Index -1 means the selection was cleared, and nothing is shown or sent then.
        If Not ComboBox.SelectedIndex = -1 Then

            ' Removed first so that any index change made during the flashing or the send does not
            ' run this handler again; NewEventCombo restores it at the end.
            RemoveEventCombo()

            HTGreenLine.Visible = True
            HBGreenLine.Visible = True
            VLGreenLine.Visible = True
            VRGreenLine.Visible = True
            ' Counter 1 gives two flash cycles before the send.
            ChangeHighlightColor(1)

            ' Selections made by SetComboValue during a bulk read or a file load also reach this
            ' point; these two flags stop those values from being written back.
            If Form1.ReadAllOn = False And Form1.IsLoadingfile = False Then
                Dim sendvalue As String = SendComboValue()
                ' Both parity captions are written under the single name "Parity", whatever the
                ' row's own name is.
                If NameinList.Text = "Modbus parity" Or NameinList.Text = "Parity" Then
                    OneObjSender("Parity", "write", sendvalue, False)
                ElseIf NameinList.Text = "CAN bitrate index" Or NameinList.Text = "CAN bit rate" Then
                    ' The CAN bit rate rows issue no write from this handler.
                    If Form1.BaudAssigning = True Then

                    End If
                Else
                    ' Every other row is written under its listed name with the value from
                    ' SendComboValue.
                    OneObjSender(NameinList.Text, "write", sendvalue, False)
                End If
            End If

            ' Counter 2 gives three more flash cycles after the send, and then the frame is
            ' hidden.
            ChangeHighlightColor(2)

            HTGreenLine.Visible = False
            HBGreenLine.Visible = False
            VLGreenLine.Visible = False
            VRGreenLine.Visible = False
            ' Handlers come back only after the frame is hidden, so the whole flash, send, flash
            ' sequence runs once per user selection.
            NewEventCombo()

        End If

    End Sub

    ''' <summary>
    ''' Places four two-pixel lines so they form a frame starting one pixel outside the combo's
    ''' top-left corner. For a combo at (70, 8) sized 180 by 21, the top line sits at (69, 7), the
    ''' bottom at (69, 28), the left at (69, 7) and the right at (249, 7). Only size changes move
    ''' the frame; a change of Location alone does not raise this event.
    ''' </summary>
    Private Sub ComboBox_SizeChanged(sender As Object, e As EventArgs) Handles ComboBox.SizeChanged
        Dim senderLocation As Point = If(sender.location, Nothing)
        Dim senderSize As Size = If(sender.size, Nothing)

        HTGreenLine.Location = New Point(senderLocation.X - 1, senderLocation.Y - 1)
        HBGreenLine.Location = New Point(senderLocation.X - 1, senderLocation.Y + senderSize.Height - 1)
        VLGreenLine.Location = New Point(senderLocation.X - 1, senderLocation.Y - 1)
        VRGreenLine.Location = New Point(senderLocation.X + senderSize.Width - 1, senderLocation.Y - 1)

        ' The bottom and right lines are one pixel longer than the top and left lines, so they
        ' meet at the lower right corner.
        HTGreenLine.Size = New Point(senderSize.Width, 2)
        HBGreenLine.Size = New Point(senderSize.Width + 1, 2)
        VLGreenLine.Size = New Point(2, senderSize.Height)
        VRGreenLine.Size = New Point(2, senderSize.Height + 1)
    End Sub

    ''' <summary>
    ''' Alternates the frame between PaleGreen and Chartreuse counter + 1 times, because the loop
    ''' runs from 0 to counter inclusive, and holds each colour for one Form1.WaitertimeC(10) call.
    ''' Nothing flashes during a bulk read, when ReadAllOn is True.
    ''' </summary>
    Private Sub ChangeHighlightColor(ByVal counter As Integer)
        If Form1.ReadAllOn = False Then
            For i = 0 To counter

                HTGreenLine.BackColor = Color.PaleGreen
                HBGreenLine.BackColor = Color.PaleGreen
                VLGreenLine.BackColor = Color.PaleGreen
                VRGreenLine.BackColor = Color.PaleGreen
                Form1.WaitertimeC(10)

                HTGreenLine.BackColor = Color.Chartreuse
                HBGreenLine.BackColor = Color.Chartreuse
                VLGreenLine.BackColor = Color.Chartreuse
                VRGreenLine.BackColor = Color.Chartreuse
                Form1.WaitertimeC(10)

            Next

        End If
    End Sub

    ''' <summary>
    ''' Requests a fresh read of this row only when Form1.PSW_AlreadySetted is True; otherwise the
    ''' click does nothing.
    ''' </summary>
    Private Sub ReadRequest_Click(sender As Object, e As EventArgs) Handles ReadRequest1.Click
        If Form1.PSW_AlreadySetted = True Then
            Form1.OneRead = True
            ' The parameter is named by the button's parent control, and no value is passed for a
            ' read.
            OneObjSender(sender.parent.name, "read", Nothing, False)
        End If
    End Sub
End Class
