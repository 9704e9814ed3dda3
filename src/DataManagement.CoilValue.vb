Partial Module DataManagement

    ''' <summary>
    ''' Returns the on-screen flag states as text. On the CAN link, hexvalue picks a group of named
    ''' flags and each set flag adds its bit weight, so the result is the decimal text of one word.
    ''' On the Modbus link, the values of every pane from index 3 on are joined together. With
    ''' neither link flag set, the result is "0". The control argument plays no part in the result.
    ''' With no As clause, the return type is Object.
    ''' </summary>
    Function CallCoilValue(hexvalue As String, Optional ByVal control As String = "")
        ' Assigning 0 to a String stores "0". Each later Valueoutput + n turns the text into a
        ' number, adds n, and stores the sum back as text, so the word is built by numeric
        ' addition, not by concatenation. Every weight is a distinct power of two and each name
        ' adds at most once, so the sum equals the bitwise OR of the set flags.
        Dim Valueoutput As String = 0
        ' StateValue is declared once for the whole function and shared by every scan block. Each
        ' block overwrites it just before comparing, so nothing carries over from one flag to the
        ' next. The Modbus branch never reads it.
        Dim StateValue As Integer = 0

        ' ConnCAN is tested first, so when both link flags are set the CAN encoding is used and
        ' the Modbus text is never built.
        If Form1.ConnCAN Then

            ' The key must equal one of the three texts exactly. Any other key leaves the word at
            ' "0". Example: under "2018", with "Phasing in progress" and "Reset error" both at 1,
            ' the result is 1 + 8192 = "8193".
            Select Case hexvalue
                ' This group uses weights 1 to 512 and 2048 to 32768. The largest possible result
                ' is 65535 - 1024 = 64511.
                Case "2018"
                    ' Each Case declares its own local of this name, which VB allows because each
                    ' Case body is a separate block. It holds only the pane being examined on the
                    ' current pass of the loop below.
                    Dim currentCoilPara As CoilParameter
                    ' The scan starts at index 1, so the pane at index 0 never contributes. An
                    ' empty array gives the range 1 To -1 and the loop does not run. If no pane
                    ' carries the name, the bit stays clear. Every block below follows this same
                    ' pattern with the next weight.
                    For i As Integer = 1 To Form1.CoilParametersPanes.Length - 1

                        ' The panes are read from the shared Form1 array at the moment of the
                        ' call, so the word reflects the values the panes hold right then. A
                        ' change made to a pane after the call is not included.
                        currentCoilPara = Form1.CoilParametersPanes(i)
                        ' Names are compared as whole strings, so a pane whose label differs in
                        ' any character never sets this bit.
                        If currentCoilPara.GetName = "Phasing in progress" Then
                            ' Doubling maps a value of 1 to 2 and 0 to 0, so only a value equal to
                            ' 1 sets the bit. A value that doubles to anything else matches
                            ' neither branch, and the scan goes on to later panes with the same
                            ' name.
                            StateValue = currentCoilPara.GetValue() * 2
                            ' Example: a pane value of 1 doubles to 2 and enters this branch. A
                            ' value of 0 doubles to 0 and takes the ElseIf. A value of 3 doubles
                            ' to 6, matches neither, and the scan continues.
                            If StateValue = 2 Then
                                ' Weight 1 is the lowest bit of the word, so with only "Phasing in
                                ' progress" set the function returns "1".
                                Valueoutput = Valueoutput + 1
                                ' Leaving the loop on the first matching pane whose value is 1
                                ' stops a duplicate pane later in the array from adding the same
                                ' weight again. That is what keeps the sum equal to an OR of the
                                ' flags.
                                Exit For
                            ElseIf StateValue = 0 Then
                                ' This leaves the word unchanged but still stops the scan, so a 0
                                ' on the first matching pane hides any later pane with the same
                                ' name.
                                Valueoutput = Valueoutput
                                Exit For
                            End If
                        End If
                    Next
                    ' Each block rescans the whole array from index 1 on its own, so the blocks do
                    ' not depend on each other. Their order does not change the sum, because the
                    ' weights are distinct and addition is order-free. They can be reordered as
                    ' long as each name keeps its weight.
                    For i As Integer = 1 To Form1.CoilParametersPanes.Length - 1

                        currentCoilPara = Form1.CoilParametersPanes(i)
                        ' Weight 2 goes with this name. Together with weight 1, the low two bits
                        ' of the word come from the first two names checked in this group.
                        If currentCoilPara.GetName = "Start phasing" Then
                            StateValue = currentCoilPara.GetValue() * 2
                            If StateValue = 2 Then
                                ' Example: with "Phasing in progress" and "Start phasing" both at
                                ' 1 and every other flag at 0, the word is 1 + 2 = "3".
                                Valueoutput = Valueoutput + 2
                                Exit For
                            ElseIf StateValue = 0 Then
                                Valueoutput = Valueoutput
                                Exit For
                            End If
                        End If
                    Next
                    ' The cost of this Case grows with the number of names times the number of
                    ' panes. Every name triggers a full scan that stops early only when a pane
                    ' with that name is found.
                    For i As Integer = 1 To Form1.CoilParametersPanes.Length - 1

                        currentCoilPara = Form1.CoilParametersPanes(i)
                        If currentCoilPara.GetName = "Alignment request" Then
                            StateValue = currentCoilPara.GetValue() * 2
                            If StateValue = 2 Then
                                ' Example: "Alignment request" alone at 1 gives "4". Added to the
                                ' "3" from the two names before it, the word becomes "7".
                                Valueoutput = Valueoutput + 4
                                Exit For
                            ElseIf StateValue = 0 Then
                                Valueoutput = Valueoutput
                                Exit For
                            End If
                        End If
                    Next
                    ' StateValue is written only when a name matches. When a block's name is on no
                    ' pane, the value left from an earlier block stays in StateValue, but it is
                    ' never compared, because the comparisons sit inside the name test.
                    For i As Integer = 1 To Form1.CoilParametersPanes.Length - 1

                        currentCoilPara = Form1.CoilParametersPanes(i)
                        If currentCoilPara.GetName = "Revert encoder direction" Then
                            StateValue = currentCoilPara.GetValue() * 2
                            If StateValue = 2 Then
                                ' Example: with "Revert encoder direction" and "Invert Position
                                ' feedback" both at 1 and all else 0, the word is 8 + 16 = "24".
                                Valueoutput = Valueoutput + 8
                                Exit For
                            ElseIf StateValue = 0 Then
                                Valueoutput = Valueoutput
                                Exit For
                            End If
                        End If
                    Next
                    For i As Integer = 1 To Form1.CoilParametersPanes.Length - 1

                        currentCoilPara = Form1.CoilParametersPanes(i)
                        If currentCoilPara.GetName = "Invert Position feedback" Then
                            StateValue = currentCoilPara.GetValue() * 2
                            If StateValue = 2 Then
                                Valueoutput = Valueoutput + 16
                                Exit For
                            ElseIf StateValue = 0 Then
                                Valueoutput = Valueoutput
                                Exit For
                            End If
                        End If
                    Next
                    For i As Integer = 1 To Form1.CoilParametersPanes.Length - 1

                        currentCoilPara = Form1.CoilParametersPanes(i)
                        If currentCoilPara.GetName = "auto-phased motor" Then
                            StateValue = currentCoilPara.GetValue() * 2
                            If StateValue = 2 Then
                                ' Weight 32 is bit 5 of the word, counting weight 1 as bit 0. The
                                ' weights in this group rise one bit per block until the gap at
                                ' 1024.
                                Valueoutput = Valueoutput + 32
                                Exit For
                            ElseIf StateValue = 0 Then
                                Valueoutput = Valueoutput
                                Exit For
                            End If
                        End If
                    Next
                    For i As Integer = 1 To Form1.CoilParametersPanes.Length - 1

                        currentCoilPara = Form1.CoilParametersPanes(i)
                        If currentCoilPara.GetName = "Invert speed feedback" Then
                            StateValue = currentCoilPara.GetValue() * 2
                            If StateValue = 2 Then
                                ' Example: the first seven names of this group all at 1 give 1 + 2
                                ' + 4 + 8 + 16 + 32 + 64 = "127".
                                Valueoutput = Valueoutput + 64
                                Exit For
                            ElseIf StateValue = 0 Then
                                Valueoutput = Valueoutput
                                Exit For
                            End If
                        End If
                    Next
                    For i As Integer = 1 To Form1.CoilParametersPanes.Length - 1

                        currentCoilPara = Form1.CoilParametersPanes(i)
                        If currentCoilPara.GetName = "Sensorless activation" Then
                            StateValue = currentCoilPara.GetValue() * 2
                            If StateValue = 2 Then
                                ' With the first eight names of this group all set, the word
                                ' reaches 255, which fills the low byte.
                                Valueoutput = Valueoutput + 128
                                Exit For
                            ElseIf StateValue = 0 Then
                                Valueoutput = Valueoutput
                                Exit For
                            End If
                        End If
                    Next
                    For i As Integer = 1 To Form1.CoilParametersPanes.Length - 1

                        currentCoilPara = Form1.CoilParametersPanes(i)
                        If currentCoilPara.GetName = "Sensorless deflux activation" Then
                            StateValue = currentCoilPara.GetValue() * 2
                            If StateValue = 2 Then
                                ' Weight 256 is the lowest bit of the upper byte, so "Sensorless
                                ' deflux activation" alone gives "256".
                                Valueoutput = Valueoutput + 256
                                Exit For
                            ElseIf StateValue = 0 Then
                                Valueoutput = Valueoutput
                                Exit For
                            End If
                        End If
                    Next
                    For i As Integer = 1 To Form1.CoilParametersPanes.Length - 1

                        currentCoilPara = Form1.CoilParametersPanes(i)
                        If currentCoilPara.GetName = "Absolute encoder phasing start" Then
                            StateValue = currentCoilPara.GetValue() * 2
                            If StateValue = 2 Then
                                ' After this block the word is at most 1023, the sum of weights 1
                                ' to 512.
                                Valueoutput = Valueoutput + 512
                                Exit For
                            ElseIf StateValue = 0 Then
                                Valueoutput = Valueoutput
                                Exit For
                            End If
                        End If
                    Next
                    For i As Integer = 1 To Form1.CoilParametersPanes.Length - 1

                        currentCoilPara = Form1.CoilParametersPanes(i)
                        ' "Reset position" is the first name in this group with a weight above
                        ' 512. A word of 2048 or more under this key therefore cannot come from
                        ' the first ten names alone.
                        If currentCoilPara.GetName = "Reset position" Then
                            StateValue = currentCoilPara.GetValue() * 2
                            If StateValue = 2 Then
                                ' Weight 1024 is never added in this group; this flag takes 2048
                                ' directly after 512.
                                Valueoutput = Valueoutput + 2048
                                Exit For
                            ElseIf StateValue = 0 Then
                                Valueoutput = Valueoutput
                                Exit For
                            End If
                        End If
                    Next
                    ' The weights 4096, 8192 and 16384, in this block and the next two, fill bits
                    ' 12 to 14 of the word.
                    For i As Integer = 1 To Form1.CoilParametersPanes.Length - 1

                        currentCoilPara = Form1.CoilParametersPanes(i)
                        If currentCoilPara.GetName = "Cut off power on 0 speed" Then
                            StateValue = currentCoilPara.GetValue() * 2
                            If StateValue = 2 Then
                                ' Example: "Reset position" and "Cut off power on 0 speed" both at
                                ' 1, with all else 0, give 2048 + 4096 = "6144".
                                Valueoutput = Valueoutput + 4096
                                Exit For
                            ElseIf StateValue = 0 Then
                                Valueoutput = Valueoutput
                                Exit For
                            End If
                        End If
                    Next
                    For i As Integer = 1 To Form1.CoilParametersPanes.Length - 1

                        currentCoilPara = Form1.CoilParametersPanes(i)
                        If currentCoilPara.GetName = "Reset error" Then
                            StateValue = currentCoilPara.GetValue() * 2
                            If StateValue = 2 Then
                                Valueoutput = Valueoutput + 8192
                                Exit For
                            ElseIf StateValue = 0 Then
                                Valueoutput = Valueoutput
                                Exit For
                            End If
                        End If
                    Next
                    For i As Integer = 1 To Form1.CoilParametersPanes.Length - 1

                        currentCoilPara = Form1.CoilParametersPanes(i)
                        If currentCoilPara.GetName = "Torque limit on" Then
                            StateValue = currentCoilPara.GetValue() * 2
                            If StateValue = 2 Then
                                ' Example: with every name in this group at 1 except "Software
                                ' reset", the word is 64511 - 32768 = "31743".
                                Valueoutput = Valueoutput + 16384
                                Exit For
                            ElseIf StateValue = 0 Then
                                Valueoutput = Valueoutput
                                Exit For
                            End If
                        End If
                    Next
                    For i As Integer = 1 To Form1.CoilParametersPanes.Length - 1

                        currentCoilPara = Form1.CoilParametersPanes(i)
                        If currentCoilPara.GetName = "Software reset" Then
                            StateValue = currentCoilPara.GetValue() * 2
                            If StateValue = 2 Then
                                ' Weight 32768 is the top bit of a 16-bit word. Any result of
                                ' 32768 or more under this key has "Software reset" set, and the
                                ' result always stays within 0 to 65535.
                                Valueoutput = Valueoutput + 32768
                                Exit For
                            ElseIf StateValue = 0 Then
                                Valueoutput = Valueoutput
                                Exit For
                            End If
                        End If
                    Next

                ' This group uses weights 1 to 4096, 16384 and 32768. The largest possible result
                ' is 65535 - 8192 = 57343.
                Case "2019"
                    ' Like the "2018" group, this Case declares its own pane variable and runs the
                    ' same one-scan-per-name pattern over its own list of names.
                    Dim currentCoilPara As CoilParameter
                    For i As Integer = 1 To Form1.CoilParametersPanes.Length - 1

                        currentCoilPara = Form1.CoilParametersPanes(i)
                        ' "STO controlword" takes weight 1 here, the same weight "Phasing in
                        ' progress" takes under "2018". The hexvalue key alone decides which name
                        ' a bit stands for.
                        If currentCoilPara.GetName = "STO controlword" Then
                            StateValue = currentCoilPara.GetValue() * 2
                            If StateValue = 2 Then
                                Valueoutput = Valueoutput + 1
                                Exit For
                            ElseIf StateValue = 0 Then
                                Valueoutput = Valueoutput
                                Exit For
                            End If
                        End If
                    Next
                    For i As Integer = 1 To Form1.CoilParametersPanes.Length - 1

                        currentCoilPara = Form1.CoilParametersPanes(i)
                        ' Example under "2019": with "STO controlword" and "Ready to switch on is
                        ' reached at start up" both at 1, the word is 1 + 2 = "3".
                        If currentCoilPara.GetName = "Ready to switch on is reached at start up" Then
                            StateValue = currentCoilPara.GetValue() * 2
                            If StateValue = 2 Then
                                Valueoutput = Valueoutput + 2
                                Exit For
                            ElseIf StateValue = 0 Then
                                Valueoutput = Valueoutput
                                Exit For
                            End If
                        End If
                    Next
                    For i As Integer = 1 To Form1.CoilParametersPanes.Length - 1

                        currentCoilPara = Form1.CoilParametersPanes(i)
                        ' Example: "Operation enabled is reached at start up" alone at 1 gives
                        ' "4", and together with the two names before it the word is "7".
                        If currentCoilPara.GetName = "Operation enabled is reached at start up" Then
                            StateValue = currentCoilPara.GetValue() * 2
                            If StateValue = 2 Then
                                Valueoutput = Valueoutput + 4
                                Exit For
                            ElseIf StateValue = 0 Then
                                Valueoutput = Valueoutput
                                Exit For
                            End If
                        End If
                    Next
                    For i As Integer = 1 To Form1.CoilParametersPanes.Length - 1

                        currentCoilPara = Form1.CoilParametersPanes(i)
                        If currentCoilPara.GetName = "EMCY-code" Then
                            StateValue = currentCoilPara.GetValue() * 2
                            If StateValue = 2 Then
                                Valueoutput = Valueoutput + 8
                                Exit For
                            ElseIf StateValue = 0 Then
                                Valueoutput = Valueoutput
                                Exit For
                            End If
                        End If
                    Next
                    For i As Integer = 1 To Form1.CoilParametersPanes.Length - 1

                        currentCoilPara = Form1.CoilParametersPanes(i)
                        If currentCoilPara.GetName = "Brake holding function activation" Then
                            StateValue = currentCoilPara.GetValue() * 2
                            If StateValue = 2 Then
                                Valueoutput = Valueoutput + 16
                                Exit For
                            ElseIf StateValue = 0 Then
                                Valueoutput = Valueoutput
                                Exit For
                            End If
                        End If
                    Next
                    For i As Integer = 1 To Form1.CoilParametersPanes.Length - 1

                        currentCoilPara = Form1.CoilParametersPanes(i)
                        If currentCoilPara.GetName = "Encoder check" Then
                            StateValue = currentCoilPara.GetValue() * 2
                            If StateValue = 2 Then
                                Valueoutput = Valueoutput + 32
                                Exit For
                            ElseIf StateValue = 0 Then
                                Valueoutput = Valueoutput
                                Exit For
                            End If
                        End If
                    Next
                    For i As Integer = 1 To Form1.CoilParametersPanes.Length - 1

                        currentCoilPara = Form1.CoilParametersPanes(i)
                        If currentCoilPara.GetName = "Thermistor check activation" Then
                            StateValue = currentCoilPara.GetValue() * 2
                            If StateValue = 2 Then
                                ' Example: "Encoder check" (32) and "Thermistor check activation"
                                ' (64), both at 1, give "96".
                                Valueoutput = Valueoutput + 64
                                Exit For
                            ElseIf StateValue = 0 Then
                                Valueoutput = Valueoutput
                                Exit For
                            End If
                        End If
                    Next
                    For i As Integer = 1 To Form1.CoilParametersPanes.Length - 1

                        currentCoilPara = Form1.CoilParametersPanes(i)
                        If currentCoilPara.GetName = "Brake activation" Then
                            StateValue = currentCoilPara.GetValue() * 2
                            If StateValue = 2 Then
                                Valueoutput = Valueoutput + 128
                                Exit For
                            ElseIf StateValue = 0 Then
                                Valueoutput = Valueoutput
                                Exit For
                            End If
                        End If
                    Next
                    For i As Integer = 1 To Form1.CoilParametersPanes.Length - 1

                        currentCoilPara = Form1.CoilParametersPanes(i)
                        ' "Brake activation" and "Brake value" are separate names with the
                        ' neighbouring weights 128 and 256. Both at 1 add 384.
                        If currentCoilPara.GetName = "Brake value" Then
                            StateValue = currentCoilPara.GetValue() * 2
                            If StateValue = 2 Then
                                Valueoutput = Valueoutput + 256
                                Exit For
                            ElseIf StateValue = 0 Then
                                Valueoutput = Valueoutput
                                Exit For
                            End If
                        End If
                    Next
                    For i As Integer = 1 To Form1.CoilParametersPanes.Length - 1

                        currentCoilPara = Form1.CoilParametersPanes(i)
                        ' Here and in the next three blocks, the four EEPROM cleaning names take
                        ' weights 512, 1024, 2048 and 4096. All four at 1 add 7680.
                        If currentCoilPara.GetName = "EEPROM diagnostic log cleaning" Then
                            StateValue = currentCoilPara.GetValue() * 2
                            If StateValue = 2 Then
                                Valueoutput = Valueoutput + 512
                                Exit For
                            ElseIf StateValue = 0 Then
                                Valueoutput = Valueoutput
                                Exit For
                            End If
                        End If
                    Next
                    For i As Integer = 1 To Form1.CoilParametersPanes.Length - 1

                        currentCoilPara = Form1.CoilParametersPanes(i)
                        If currentCoilPara.GetName = "EEPROM autophasing data cleaning" Then
                            StateValue = currentCoilPara.GetValue() * 2
                            If StateValue = 2 Then
                                ' Unlike "2018", this group does use weight 1024. Under this key,
                                ' a result of exactly "1024" can come only from "EEPROM
                                ' autophasing data cleaning".
                                Valueoutput = Valueoutput + 1024
                                Exit For
                            ElseIf StateValue = 0 Then
                                Valueoutput = Valueoutput
                                Exit For
                            End If
                        End If
                    Next
                    For i As Integer = 1 To Form1.CoilParametersPanes.Length - 1

                        currentCoilPara = Form1.CoilParametersPanes(i)
                        If currentCoilPara.GetName = "EEPROM parameters cleaning" Then
                            StateValue = currentCoilPara.GetValue() * 2
                            If StateValue = 2 Then
                                Valueoutput = Valueoutput + 2048
                                Exit For
                            ElseIf StateValue = 0 Then
                                Valueoutput = Valueoutput
                                Exit For
                            End If
                        End If
                    Next
                    For i As Integer = 1 To Form1.CoilParametersPanes.Length - 1

                        currentCoilPara = Form1.CoilParametersPanes(i)
                        If currentCoilPara.GetName = "EEPROM total cleaning" Then
                            StateValue = currentCoilPara.GetValue() * 2
                            If StateValue = 2 Then
                                ' After this block the word is at most 8191, the sum of weights 1
                                ' to 4096.
                                Valueoutput = Valueoutput + 4096
                                Exit For
                            ElseIf StateValue = 0 Then
                                Valueoutput = Valueoutput
                                Exit For
                            End If
                        End If
                    Next
                    For i As Integer = 1 To Form1.CoilParametersPanes.Length - 1

                        currentCoilPara = Form1.CoilParametersPanes(i)
                        If currentCoilPara.GetName = "Direction change lock" Then
                            StateValue = currentCoilPara.GetValue() * 2
                            If StateValue = 2 Then
                                ' Weight 8192 is never added in this group; this flag takes 16384
                                ' directly after 4096.
                                Valueoutput = Valueoutput + 16384
                                Exit For
                            ElseIf StateValue = 0 Then
                                Valueoutput = Valueoutput
                                Exit For
                            End If
                        End If
                    Next
                    For i As Integer = 1 To Form1.CoilParametersPanes.Length - 1

                        currentCoilPara = Form1.CoilParametersPanes(i)
                        If currentCoilPara.GetName = "TDI via digital input enable" Then
                            StateValue = currentCoilPara.GetValue() * 2
                            If StateValue = 2 Then
                                ' Example: "Direction change lock" and "TDI via digital input
                                ' enable" both at 1 give 16384 + 32768 = "49152".
                                Valueoutput = Valueoutput + 32768
                                Exit For
                            ElseIf StateValue = 0 Then
                                Valueoutput = Valueoutput
                                Exit For
                            End If
                        End If
                    Next
                ' Only weights 1 to 512 are used here, so the result is at most 1023.
                Case "201B"
                    ' This Case checks ten names, with weights 1 to 512 in the order the blocks
                    ' appear.
                    Dim currentCoilPara As CoilParameter
                    For i As Integer = 1 To Form1.CoilParametersPanes.Length - 1

                        currentCoilPara = Form1.CoilParametersPanes(i)
                        If currentCoilPara.GetName = "START" Then
                            StateValue = currentCoilPara.GetValue() * 2
                            If StateValue = 2 Then
                                Valueoutput = Valueoutput + 1
                                Exit For
                            ElseIf StateValue = 0 Then
                                Valueoutput = Valueoutput
                                Exit For
                            End If
                        End If
                    Next
                    For i As Integer = 1 To Form1.CoilParametersPanes.Length - 1

                        currentCoilPara = Form1.CoilParametersPanes(i)
                        ' "NOT READY TO SWITCH ON" and "READY TO SWITCH ON" are separate
                        ' whole-string matches. Even though one name contains the other, neither
                        ' can set the other's bit.
                        If currentCoilPara.GetName = "NOT READY TO SWITCH ON" Then
                            StateValue = currentCoilPara.GetValue() * 2
                            If StateValue = 2 Then
                                Valueoutput = Valueoutput + 2
                                Exit For
                            ElseIf StateValue = 0 Then
                                Valueoutput = Valueoutput
                                Exit For
                            End If
                        End If
                    Next
                    For i As Integer = 1 To Form1.CoilParametersPanes.Length - 1

                        currentCoilPara = Form1.CoilParametersPanes(i)
                        If currentCoilPara.GetName = "SWITCH ON DISABLED" Then
                            StateValue = currentCoilPara.GetValue() * 2
                            If StateValue = 2 Then
                                Valueoutput = Valueoutput + 4
                                Exit For
                            ElseIf StateValue = 0 Then
                                Valueoutput = Valueoutput
                                Exit For
                            End If
                        End If
                    Next
                    For i As Integer = 1 To Form1.CoilParametersPanes.Length - 1

                        currentCoilPara = Form1.CoilParametersPanes(i)
                        ' Example: only "READY TO SWITCH ON" at 1 gives "8". Adding "NOT READY TO
                        ' SWITCH ON" at 1 gives "10".
                        If currentCoilPara.GetName = "READY TO SWITCH ON" Then
                            StateValue = currentCoilPara.GetValue() * 2
                            If StateValue = 2 Then
                                Valueoutput = Valueoutput + 8
                                Exit For
                            ElseIf StateValue = 0 Then
                                Valueoutput = Valueoutput
                                Exit For
                            End If
                        End If
                    Next
                    For i As Integer = 1 To Form1.CoilParametersPanes.Length - 1

                        currentCoilPara = Form1.CoilParametersPanes(i)
                        If currentCoilPara.GetName = "SWITCHED ON" Then
                            StateValue = currentCoilPara.GetValue() * 2
                            If StateValue = 2 Then
                                Valueoutput = Valueoutput + 16
                                Exit For
                            ElseIf StateValue = 0 Then
                                Valueoutput = Valueoutput
                                Exit For
                            End If
                        End If
                    Next
                    For i As Integer = 1 To Form1.CoilParametersPanes.Length - 1

                        currentCoilPara = Form1.CoilParametersPanes(i)
                        ' Example: "SWITCHED ON" (16) and "OPERATION ENABLED" (32), both at 1,
                        ' give "48".
                        If currentCoilPara.GetName = "OPERATION ENABLED" Then
                            StateValue = currentCoilPara.GetValue() * 2
                            If StateValue = 2 Then
                                Valueoutput = Valueoutput + 32
                                Exit For
                            ElseIf StateValue = 0 Then
                                Valueoutput = Valueoutput
                                Exit For
                            End If
                        End If
                    Next
                    For i As Integer = 1 To Form1.CoilParametersPanes.Length - 1

                        currentCoilPara = Form1.CoilParametersPanes(i)
                        If currentCoilPara.GetName = "QUICK STOP ACTIVE" Then
                            StateValue = currentCoilPara.GetValue() * 2
                            If StateValue = 2 Then
                                ' Example: "SWITCH ON DISABLED" (4) and "QUICK STOP ACTIVE" (64),
                                ' both at 1, give "68".
                                Valueoutput = Valueoutput + 64
                                Exit For
                            ElseIf StateValue = 0 Then
                                Valueoutput = Valueoutput
                                Exit For
                            End If
                        End If
                    Next
                    For i As Integer = 1 To Form1.CoilParametersPanes.Length - 1

                        currentCoilPara = Form1.CoilParametersPanes(i)
                        ' "FAULT" and "FAULT REACTION ACTIVE" are also matched as whole strings,
                        ' so a pane labelled "FAULT REACTION ACTIVE" never sets weight 128.
                        If currentCoilPara.GetName = "FAULT" Then
                            StateValue = currentCoilPara.GetValue() * 2
                            If StateValue = 2 Then
                                ' Example: "FAULT" alone at 1 gives "128". With "FAULT REACTION
                                ' ACTIVE" also at 1, the word is "384".
                                Valueoutput = Valueoutput + 128
                                Exit For
                            ElseIf StateValue = 0 Then
                                Valueoutput = Valueoutput
                                Exit For
                            End If
                        End If
                    Next
                    For i As Integer = 1 To Form1.CoilParametersPanes.Length - 1

                        currentCoilPara = Form1.CoilParametersPanes(i)
                        If currentCoilPara.GetName = "FAULT REACTION ACTIVE" Then
                            StateValue = currentCoilPara.GetValue() * 2
                            If StateValue = 2 Then
                                Valueoutput = Valueoutput + 256
                                Exit For
                            ElseIf StateValue = 0 Then
                                Valueoutput = Valueoutput
                                Exit For
                            End If
                        End If
                    Next
                    For i As Integer = 1 To Form1.CoilParametersPanes.Length - 1

                        currentCoilPara = Form1.CoilParametersPanes(i)
                        If currentCoilPara.GetName = "Power off reset" Then
                            StateValue = currentCoilPara.GetValue() * 2
                            If StateValue = 2 Then
                                ' Example: "Power off reset" alone at 1 gives "512". All ten names
                                ' in this group at 1 give "1023".
                                Valueoutput = Valueoutput + 512
                                Exit For
                            ElseIf StateValue = 0 Then
                                Valueoutput = Valueoutput
                                Exit For
                            End If
                        End If
                    Next
            End Select

            ' The word is returned as decimal text in a String behind the Object return type, so
            ' callers must convert it if they need a number.
            Return Valueoutput

        ElseIf Form1.ConnModbus Then
            ' The Modbus branch declares its own pane variable. The flag names, the weights and
            ' StateValue play no part here.
            Dim currentCoilPara As CoilParameter
            ' Starting from empty text means the first pane value has nothing in front of it.
            ' Starting from Valueoutput's "0" instead would put a leading "0" before the first
            ' pane's value.
            Dim builder As String = ""
            ' Panes 0 to 2 are left out here, while the CAN scan starts at index 1. Values are
            ' appended in pane order with no separator, so the values 1, 0, 1 give "101". A
            ' character position in the text lines up with a pane only while each value renders as
            ' a single character.
            For i As Integer = 3 To Form1.CoilParametersPanes.Length - 1

                ' Panes are read in array order, so the characters in the result follow the panes
                ' from index 3 upward.
                currentCoilPara = Form1.CoilParametersPanes(i)
                ' The & operator always joins text, unlike the + used in the CAN branch. Values 1
                ' and 1 on panes 3 and 4 therefore give "11", not 2.
                builder = builder & (currentCoilPara.GetValue())

            Next
            ' With fewer than four panes the loop does not run, and the result is empty text
            ' rather than "0".
            Valueoutput = builder

        End If

        ' This line is reached by the Modbus branch. It is also reached when neither link flag is
        ' set, and then the initial "0" is returned.
        Return Valueoutput

    End Function

End Module
