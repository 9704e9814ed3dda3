' Builds the four text lines that choose which signal each of four acquisition channels reports
' over CAN. Each line is Form1.AddressCAN, then a fixed nine-character prefix whose fifth
' character is the channel index 0 to 3, then an eight-character hex code looked up from the
' channel's signal name, then a CR/LF pair. A single loop handles one channel per pass. Each
' parameter variable is reused to build that channel's line, and the four lines come back as an
' array in CH1 to CH4 order. Form1.AddressCAN is read on every pass, so it must hold the wanted
' address before the call.
Imports ScottPlot.Plottable

Partial Module DataManagement
    ''' <summary>
    ''' Takes the signal name chosen for each of the four channels and returns a four-element String
    ''' array. The return type is left implicit, so callers receive it as Object and must cast or
    ''' index it late-bound. The parameters are ByVal, so overwriting CH1 to CH4 below never changes
    ''' the caller's strings. An unrecognised name still produces a line, just the prefix and CR/LF
    ''' with no code, so the count of returned lines does not show whether every name was valid.
    ''' </summary>
    Public Function CANmessAss(CH1 As String, CH2 As String, CH3 As String, CH4 As String)
        ' Holds the signal name of the channel being processed. It is copied out before the
        ' matching CH parameter is overwritten with that channel's prefix, because afterwards the
        ' name is gone.
        Dim string1 As String
        ' Eight-character hex code for the current channel. It starts as Nothing, which the &
        ' operator treats as an empty string. It is cleared after each pass, so a name that
        ' matches no case gets no code and cannot inherit the previous channel's code.
        Dim mess As String
        ' c is the zero-based channel index. It picks which parameter to read, the prefix digit,
        ' and which result variable receives the code at the end of the pass.
        For c = 0 To 3
            'Getting the acquisition channel
            Select Case c
                ' The name must be read into string1 before CH1 is reassigned, because the same
                ' variable then holds the outgoing message. For example, if AddressCAN holds 6,
                ' CH1 becomes 682F202000 here.
                Case 0
                    'getting the channel
                    string1 = CH1

                    'convetting the channel into first part of can message
                    CH1 = Form1.AddressCAN & "82F202000"
                ' Channel 2 differs from channel 1 only in the fifth prefix character, 1 instead
                ' of 0. The rest of the prefix is the same for all four channels.
                Case 1
                    string1 = CH2
                    CH2 = Form1.AddressCAN & "82F212000"
                ' Prefix digit 2 for the third channel, so with AddressCAN holding 6 this gives
                ' 682F222000.
                Case 2
                    string1 = CH3
                    CH3 = Form1.AddressCAN & "82F222000"
                ' Prefix digit 3 for the fourth channel. The digit placed in the message is always
                ' the zero-based c, not the 1-based channel label.
                Case 3
                    string1 = CH4
                    CH4 = Form1.AddressCAN & "82F232000"
            End Select

            ' Maps the signal name to its code. Within every case the If chain assigns the same
            ' value for each c, so the code depends only on the name and never on the channel.
            ' Names are compared as whole strings, so a spelling or spacing difference from the
            ' labels below falls through with no code.
            Select Case string1
                ' Codes rise by one per entry in list order, from 01 to 0E. They then jump to 2F
                ' and continue up to 50, so a code cannot be inferred from a name's position in
                ' the list.
                Case "Current(U/DC)"
                    'adding CODE on the string
                    If c = 0 Then
                        mess = "01000000"
                    ElseIf c = 1 Then
                        mess = "01000000"
                    ElseIf c = 2 Then
                        mess = "01000000"
                    ElseIf c = 3 Then
                        mess = "01000000"
                    End If

                ' Example: CH2 set to Current(V) ends up as AddressCAN, then 82F212000, then
                ' 02000000, then CR/LF. With AddressCAN holding 6 that is 682F21200002000000.
                Case "Current(V)"
                    'adding CODE on the string
                    If c = 0 Then
                        mess = "02000000"
                    ElseIf c = 1 Then
                        mess = "02000000"
                    ElseIf c = 2 Then
                        mess = "02000000"
                    ElseIf c = 3 Then
                        mess = "02000000"
                    End If

                Case "Current(W)"
                    'adding CODE on the string
                    If c = 0 Then
                        mess = "03000000"
                    ElseIf c = 1 Then
                        mess = "03000000"
                    ElseIf c = 2 Then
                        mess = "03000000"
                    ElseIf c = 3 Then
                        mess = "03000000"
                    End If

                ' Voltage(Ah) and Voltage(Bh) take 04 and 05, straight after the three Current
                ' entries at 01 to 03.
                Case "Voltage(Ah)"
                    'adding CODE on the string
                    If c = 0 Then
                        mess = "04000000"
                    ElseIf c = 1 Then
                        mess = "04000000"
                    ElseIf c = 2 Then
                        mess = "04000000"
                    ElseIf c = 3 Then
                        mess = "04000000"
                    End If

                Case "Voltage(Bh)"
                    'adding CODE on the string
                    If c = 0 Then
                        mess = "05000000"
                    ElseIf c = 1 Then
                        mess = "05000000"
                    ElseIf c = 2 Then
                        mess = "05000000"
                    ElseIf c = 3 Then
                        mess = "05000000"
                    End If

                ' Only the first two hex digits vary between cases. The trailing six zeros are the
                ' same in every code, so each code is always eight characters.
                Case "Current ID"
                    'adding CODE on the string
                    If c = 0 Then
                        mess = "06000000"
                    ElseIf c = 1 Then
                        mess = "06000000"
                    ElseIf c = 2 Then
                        mess = "06000000"
                    ElseIf c = 3 Then
                        mess = "06000000"
                    End If

                Case "Current IQ"
                    'adding CODE on the string
                    If c = 0 Then
                        mess = "07000000"
                    ElseIf c = 1 Then
                        mess = "07000000"
                    ElseIf c = 2 Then
                        mess = "07000000"
                    ElseIf c = 3 Then
                        mess = "07000000"
                    End If

                Case "Internal increment per second"
                    'adding CODE on the string
                    If c = 0 Then
                        mess = "08000000"
                    ElseIf c = 1 Then
                        mess = "08000000"
                    ElseIf c = 2 Then
                        mess = "08000000"
                    ElseIf c = 3 Then
                        mess = "08000000"
                    End If

                Case "Internal increment to speedunit"
                    'adding CODE on the string
                    If c = 0 Then
                        mess = "09000000"
                    ElseIf c = 1 Then
                        mess = "09000000"
                    ElseIf c = 2 Then
                        mess = "09000000"
                    ElseIf c = 3 Then
                        mess = "09000000"
                    End If

                ' From here the codes use the hex letters A to E before the jump to 2F. They are
                ' hex digits, not decimal indices, so the entry after 09 is 0A, not 10.
                Case "Electrical angle"
                    'adding CODE on the string
                    If c = 0 Then
                        mess = "0A000000"
                    ElseIf c = 1 Then
                        mess = "0A000000"
                    ElseIf c = 2 Then
                        mess = "0A000000"
                    ElseIf c = 3 Then
                        mess = "0A000000"
                    End If

                Case "Internal velocity demand"
                    'adding CODE on the string
                    If c = 0 Then
                        mess = "0B000000"
                    ElseIf c = 1 Then
                        mess = "0B000000"
                    ElseIf c = 2 Then
                        mess = "0B000000"
                    ElseIf c = 3 Then
                        mess = "0B000000"
                    End If

                ' Flt D and Flt Q take 0C and 0D. Current ID and Current IQ above are different
                ' names with codes 06 and 07, so the two pairs must not be confused when adding or
                ' renaming entries.
                Case "Flt D"
                    'adding CODE on the string
                    If c = 0 Then
                        mess = "0C000000"
                    ElseIf c = 1 Then
                        mess = "0C000000"
                    ElseIf c = 2 Then
                        mess = "0C000000"
                    ElseIf c = 3 Then
                        mess = "0C000000"
                    End If

                Case "Flt Q"
                    'adding CODE on the string
                    If c = 0 Then
                        mess = "0D000000"
                    ElseIf c = 1 Then
                        mess = "0D000000"
                    ElseIf c = 2 Then
                        mess = "0D000000"
                    ElseIf c = 3 Then
                        mess = "0D000000"
                    End If

                ' 0E is the last code before the gap. The next case, Voltage(U), jumps to 2F.
                Case "Internal electrical angle"
                    'adding CODE on the string
                    If c = 0 Then
                        mess = "0E000000"
                    ElseIf c = 1 Then
                        mess = "0E000000"
                    ElseIf c = 2 Then
                        mess = "0E000000"
                    ElseIf c = 3 Then
                        mess = "0E000000"
                    End If

                ' First code after the gap. Voltage(U), (V) and (W) take the consecutive codes 2F,
                ' 30 and 31, just as Current(U/DC), (V) and (W) take 01, 02 and 03.
                Case "Voltage(U)"
                    'adding CODE on the string
                    If c = 0 Then
                        mess = "2F000000"
                    ElseIf c = 1 Then
                        mess = "2F000000"
                    ElseIf c = 2 Then
                        mess = "2F000000"
                    ElseIf c = 3 Then
                        mess = "2F000000"
                    End If

                Case "Voltage(V)"
                    'adding CODE on the string
                    If c = 0 Then
                        mess = "30000000"
                    ElseIf c = 1 Then
                        mess = "30000000"
                    ElseIf c = 2 Then
                        mess = "30000000"
                    ElseIf c = 3 Then
                        mess = "30000000"
                    End If

                Case "Voltage(W)"
                    'adding CODE on the string
                    If c = 0 Then
                        mess = "31000000"
                    ElseIf c = 1 Then
                        mess = "31000000"
                    ElseIf c = 2 Then
                        mess = "31000000"
                    ElseIf c = 3 Then
                        mess = "31000000"
                    End If

                ' The Id and Iq setpoints take 32 and 33, directly after the three phase voltages.
                Case "Internal Id Setpoint"
                    'adding CODE on the string
                    If c = 0 Then
                        mess = "32000000"
                    ElseIf c = 1 Then
                        mess = "32000000"
                    ElseIf c = 2 Then
                        mess = "32000000"
                    ElseIf c = 3 Then
                        mess = "32000000"
                    End If

                Case "Internal Iq Setpoint"
                    'adding CODE on the string
                    If c = 0 Then
                        mess = "33000000"
                    ElseIf c = 1 Then
                        mess = "33000000"
                    ElseIf c = 2 Then
                        mess = "33000000"
                    ElseIf c = 3 Then
                        mess = "33000000"
                    End If

                Case "Cust. position actual value"
                    'adding CODE on the string
                    If c = 0 Then
                        mess = "34000000"
                    ElseIf c = 1 Then
                        mess = "34000000"
                    ElseIf c = 2 Then
                        mess = "34000000"
                    ElseIf c = 3 Then
                        mess = "34000000"
                    End If

                Case "Cust. velocity actual value"
                    'adding CODE on the string
                    If c = 0 Then
                        mess = "35000000"
                    ElseIf c = 1 Then
                        mess = "35000000"
                    ElseIf c = 2 Then
                        mess = "35000000"
                    ElseIf c = 3 Then
                        mess = "35000000"
                    End If

                Case "Speed actual value"
                    'adding CODE on the string
                    If c = 0 Then
                        mess = "36000000"
                    ElseIf c = 1 Then
                        mess = "36000000"
                    ElseIf c = 2 Then
                        mess = "36000000"
                    ElseIf c = 3 Then
                        mess = "36000000"
                    End If

                ' Example with AddressCAN holding 6 and CH4 set to Position actual value: the
                ' fourth result is 682F23200037000000 followed by CR/LF.
                Case "Position actual value"
                    'adding CODE on the string
                    If c = 0 Then
                        mess = "37000000"
                    ElseIf c = 1 Then
                        mess = "37000000"
                    ElseIf c = 2 Then
                        mess = "37000000"
                    ElseIf c = 3 Then
                        mess = "37000000"
                    End If

                Case "Speed set point"
                    'adding CODE on the string
                    If c = 0 Then
                        mess = "38000000"
                    ElseIf c = 1 Then
                        mess = "38000000"
                    ElseIf c = 2 Then
                        mess = "38000000"
                    ElseIf c = 3 Then
                        mess = "38000000"
                    End If

                Case "Internal user speed"
                    'adding CODE on the string
                    If c = 0 Then
                        mess = "39000000"
                    ElseIf c = 1 Then
                        mess = "39000000"
                    ElseIf c = 2 Then
                        mess = "39000000"
                    ElseIf c = 3 Then
                        mess = "39000000"
                    End If

                Case "Position internal value"
                    'adding CODE on the string
                    If c = 0 Then
                        mess = "3A000000"
                    ElseIf c = 1 Then
                        mess = "3A000000"
                    ElseIf c = 2 Then
                        mess = "3A000000"
                    ElseIf c = 3 Then
                        mess = "3A000000"
                    End If

                Case "Position set point"
                    'adding CODE on the string
                    If c = 0 Then
                        mess = "3B000000"
                    ElseIf c = 1 Then
                        mess = "3B000000"
                    ElseIf c = 2 Then
                        mess = "3B000000"
                    ElseIf c = 3 Then
                        mess = "3B000000"
                    End If

                ' This entry and the next are matched as single words with no spaces, unlike most
                ' names here, so callers must pass them in exactly this form.
                Case "InternalUserPositionToIncr"
                    'adding CODE on the string
                    If c = 0 Then
                        mess = "3C000000"
                    ElseIf c = 1 Then
                        mess = "3C000000"
                    ElseIf c = 2 Then
                        mess = "3C000000"
                    ElseIf c = 3 Then
                        mess = "3C000000"
                    End If

                Case "InternalIncrToPositionUnit"
                    'adding CODE on the string
                    If c = 0 Then
                        mess = "3D000000"
                    ElseIf c = 1 Then
                        mess = "3D000000"
                    ElseIf c = 2 Then
                        mess = "3D000000"
                    ElseIf c = 3 Then
                        mess = "3D000000"
                    End If

                ' Iq mean (3E) and Iq mean exp (3F) are separate whole-string matches. A caller
                ' passing the shorter name never gets the exp code.
                Case "Iq mean"
                    'adding CODE on the string
                    If c = 0 Then
                        mess = "3E000000"
                    ElseIf c = 1 Then
                        mess = "3E000000"
                    ElseIf c = 2 Then
                        mess = "3E000000"
                    ElseIf c = 3 Then
                        mess = "3E000000"
                    End If

                Case "Iq mean exp"
                    'adding CODE on the string
                    If c = 0 Then
                        mess = "3F000000"
                    ElseIf c = 1 Then
                        mess = "3F000000"
                    ElseIf c = 2 Then
                        mess = "3F000000"
                    ElseIf c = 3 Then
                        mess = "3F000000"
                    End If

                Case "Digital input register"
                    'adding CODE on the string
                    If c = 0 Then
                        mess = "40000000"
                    ElseIf c = 1 Then
                        mess = "40000000"
                    ElseIf c = 2 Then
                        mess = "40000000"
                    ElseIf c = 3 Then
                        mess = "40000000"
                    End If

                Case "Temperature HS"
                    'adding CODE on the string
                    If c = 0 Then
                        mess = "41000000"
                    ElseIf c = 1 Then
                        mess = "41000000"
                    ElseIf c = 2 Then
                        mess = "41000000"
                    ElseIf c = 3 Then
                        mess = "41000000"
                    End If

                Case "Temperature AMB"
                    'adding CODE on the string
                    If c = 0 Then
                        mess = "42000000"
                    ElseIf c = 1 Then
                        mess = "42000000"
                    ElseIf c = 2 Then
                        mess = "42000000"
                    ElseIf c = 3 Then
                        mess = "42000000"
                    End If

                ' Distinct from Torque actual value further down, which has code 4D. The match is
                ' on the whole string, so only the name with the NM suffix selects 43.
                Case "Torque actual value NM"
                    'adding CODE on the string
                    If c = 0 Then
                        mess = "43000000"
                    ElseIf c = 1 Then
                        mess = "43000000"
                    ElseIf c = 2 Then
                        mess = "43000000"
                    ElseIf c = 3 Then
                        mess = "43000000"
                    End If

                Case "Internal position increments"
                    'adding CODE on the string
                    If c = 0 Then
                        mess = "44000000"
                    ElseIf c = 1 Then
                        mess = "44000000"
                    ElseIf c = 2 Then
                        mess = "44000000"
                    ElseIf c = 3 Then
                        mess = "44000000"
                    End If

                Case "Torque shaft value"
                    'adding CODE on the string
                    If c = 0 Then
                        mess = "45000000"
                    ElseIf c = 1 Then
                        mess = "45000000"
                    ElseIf c = 2 Then
                        mess = "45000000"
                    ElseIf c = 3 Then
                        mess = "45000000"
                    End If

                Case "Power supply voltage"
                    'adding CODE on the string
                    If c = 0 Then
                        mess = "46000000"
                    ElseIf c = 1 Then
                        mess = "46000000"
                    ElseIf c = 2 Then
                        mess = "46000000"
                    ElseIf c = 3 Then
                        mess = "46000000"
                    End If

                Case "Status Word"
                    'adding CODE on the string
                    If c = 0 Then
                        mess = "47000000"
                    ElseIf c = 1 Then
                        mess = "47000000"
                    ElseIf c = 2 Then
                        mess = "47000000"
                    ElseIf c = 3 Then
                        mess = "47000000"
                    End If

                ' Spelled as one word, unlike Status Word just above. Callers must pass this exact
                ' form or the channel gets no code.
                Case "Controlword"
                    'adding CODE on the string
                    If c = 0 Then
                        mess = "48000000"
                    ElseIf c = 1 Then
                        mess = "48000000"
                    ElseIf c = 2 Then
                        mess = "48000000"
                    ElseIf c = 3 Then
                        mess = "48000000"
                    End If

                Case "I2T accumulator"
                    'adding CODE on the string
                    If c = 0 Then
                        mess = "49000000"
                    ElseIf c = 1 Then
                        mess = "49000000"
                    ElseIf c = 2 Then
                        mess = "49000000"
                    ElseIf c = 3 Then
                        mess = "49000000"
                    End If

                ' Iq rms takes 4A, well apart from Iq mean and Iq mean exp at 3E and 3F, so
                ' related signals are not grouped by code.
                Case "Iq rms"
                    'adding CODE on the string
                    If c = 0 Then
                        mess = "4A000000"
                    ElseIf c = 1 Then
                        mess = "4A000000"
                    ElseIf c = 2 Then
                        mess = "4A000000"
                    ElseIf c = 3 Then
                        mess = "4A000000"
                    End If

                Case "Linear force"
                    'adding CODE on the string
                    If c = 0 Then
                        mess = "4B000000"
                    ElseIf c = 1 Then
                        mess = "4B000000"
                    ElseIf c = 2 Then
                        mess = "4B000000"
                    ElseIf c = 3 Then
                        mess = "4B000000"
                    End If

                Case "Hall states"
                    'adding CODE on the string
                    If c = 0 Then
                        mess = "4C000000"
                    ElseIf c = 1 Then
                        mess = "4C000000"
                    ElseIf c = 2 Then
                        mess = "4C000000"
                    ElseIf c = 3 Then
                        mess = "4C000000"
                    End If

                Case "Torque actual value"
                    'adding CODE on the string
                    If c = 0 Then
                        mess = "4D000000"
                    ElseIf c = 1 Then
                        mess = "4D000000"
                    ElseIf c = 2 Then
                        mess = "4D000000"
                    ElseIf c = 3 Then
                        mess = "4D000000"
                    End If

                Case "Torque demand"
                    'adding CODE on the string
                    If c = 0 Then
                        mess = "4E000000"
                    ElseIf c = 1 Then
                        mess = "4E000000"
                    ElseIf c = 2 Then
                        mess = "4E000000"
                    ElseIf c = 3 Then
                        mess = "4E000000"
                    End If

                Case "Target torque"
                    'adding CODE on the string
                    If c = 0 Then
                        mess = "4F000000"
                    ElseIf c = 1 Then
                        mess = "4F000000"
                    ElseIf c = 2 Then
                        mess = "4F000000"
                    ElseIf c = 3 Then
                        mess = "4F000000"
                    End If

                ' Last entry, code 50. Any name not listed above skips every case and leaves mess
                ' empty for this pass.
                Case "External speed"
                    'adding CODE on the string
                    If c = 0 Then
                        mess = "50000000"
                    ElseIf c = 1 Then
                        mess = "50000000"
                    ElseIf c = 2 Then
                        mess = "50000000"
                    ElseIf c = 3 Then
                        mess = "50000000"
                    End If

            End Select

            ' Appends the code and a CR/LF to the prefix already stored in the channel's variable,
            ' so each result ends with its own line break. The branch taken must match the one
            ' chosen in the first Select Case, which holds because both use the same c.
            If c = 0 Then
                CH1 = CH1 & mess & vbCrLf
            ElseIf c = 1 Then
                CH2 = CH2 & mess & vbCrLf
            ElseIf c = 2 Then
                CH3 = CH3 & mess & vbCrLf
            ElseIf c = 3 Then
                CH4 = CH4 & mess & vbCrLf
            End If

            'reset mess string
            mess = ""
        Next
        ' Assigning to the function name sets the return value. The array keeps channel order, so
        ' index 0 holds CH1's line and index 3 holds CH4's.
        CANmessAss = {CH1, CH2, CH3, CH4}
    End Function


End Module
