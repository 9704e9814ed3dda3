Imports System.Data.SqlTypes.SqlString

Partial Module DataManagement


    ''' <summary>
    ''' dati must convert to a whole number when VB converts text for And: decimal text such as "37"
    ''' works, while text such as "1A" or "" throws InvalidCastException. The conversion runs only
    ''' once a pane name matches, so bad text throws before any pane is written, or never throws if
    ''' no name matches.
    ''' </summary>
    Public Sub ClickstatusCall(dati As String, hexvalue As String)
        ' hexvalue is matched as text, not as a number, so "2018" matches but "0x2018" does not.
        ' Any other code changes no pane.
        Select Case hexvalue
            ' Bits 0-9 and 11-15 are mapped. Bit 10 (1024) has no pane here, so its state is
            ' dropped. Example: dati "37" = 32 + 4 + 1 sets "Phasing in progress", "Alignment
            ' request" and "auto-phased motor" to 1 and every other mapped pane to 0.
            Case "2018"  'status

                ' Only bits 0-15 are tested in every case, so "65537" shows the same as "1". "-1"
                ' sets every mapped pane to 1, because all its bits are set.
                Dim Coiltemp_ As New CoilParameter
                ' k starts at 1 in every loop in this method, so a pane at index 0 is never
                ' updated even when its name matches. An empty or one-element array changes
                ' nothing, and a Nothing array throws NullReferenceException here.
                For k = 1 To Form1.CoilParametersPanes.Length - 1
                    ' Each pass rebinds Coiltemp_ to the element at index k before reading its
                    ' name, so GetName and Value act on that array element and not on whatever
                    ' Coiltemp_ held before the loop.
                    Coiltemp_ = Form1.CoilParametersPanes(k)
                    ' Names must match exactly, so renaming a pane breaks its link with no error.
                    ' With duplicate names, only the lowest index from 1 upward is written. A
                    ' Nothing element reached before the match throws NullReferenceException.
                    If Coiltemp_.GetName() = "Phasing in progress" Then

                        ' Masking leaves either 0 or the mask itself, so comparing with the mask
                        ' tests exactly one bit.
                        If (dati And 1) = 1 Then
                            ' The value written is the flag 1, not the mask weight (1, 2, 4 and so
                            ' on), so a pane gets only 0 or 1 whichever bit it tracks. The pane is
                            ' also passed to Value as its own first argument.
                            Coiltemp_.Value(Coiltemp_, 1)
                            ' Exit For ends the scan at the first matching pane. Each bit rescans
                            ' the whole array, so the cost is the number of mapped bits times the
                            ' number of panes.
                            Exit For
                        ElseIf dati And 1 Then
                            Exit For
                        Else
                            ' A clear bit writes 0 rather than leaving the pane as it was, so each
                            ' call fully refreshes every mapped pane.
                            Coiltemp_.Value(Coiltemp_, 0)
                            ' The set branch and the clear branch both end in Exit For, so once a
                            ' name matches, the loop stops whether the bit was 1 or 0. A later
                            ' pane with the same name keeps its previous value.
                            Exit For
                        End If
                    End If
                Next

                ' Bit 1 (value 2).
                For k = 1 To Form1.CoilParametersPanes.Length - 1
                    ' The For bound is evaluated once when this loop starts, but the element is
                    ' read from Form1.CoilParametersPanes on every pass. If the array were
                    ' replaced by a shorter one while the loop ran, the read would throw
                    ' IndexOutOfRangeException.
                    Coiltemp_ = Form1.CoilParametersPanes(k)
                    ' The loops run in ascending bit order, so "Phasing in progress" is written
                    ' before "Start phasing" within one call. If a name were mapped under two
                    ' bits, the later loop would decide that pane's final value.
                    If Coiltemp_.GetName() = "Start phasing" Then
                        ' Example: dati "6" gives 6 And 2 = 2, so this pane gets 1. dati "5" gives
                        ' 5 And 2 = 0, so control reaches the Else branch and writes 0.
                        If (dati And 2) = 2 Then
                            Coiltemp_.Value(Coiltemp_, 1)
                            Exit For
                        ElseIf dati And 2 Then
                            Exit For
                        Else
                            Coiltemp_.Value(Coiltemp_, 0)
                            Exit For
                        End If
                    End If
                Next


                ' Bit 2 (value 4).
                For k = 1 To Form1.CoilParametersPanes.Length - 1
                    Coiltemp_ = Form1.CoilParametersPanes(k)
                    ' "Alignment request" reads only the value 4. The example dati "37" from the
                    ' case comment includes 4, which is why this pane shows 1 there.
                    If Coiltemp_.GetName() = "Alignment request" Then
                        ' Example: dati "12" = 8 + 4 gives 12 And 4 = 4, so this pane gets 1. The
                        ' same text also sets bit 3's "Revert encoder direction" in the next loop.
                        If (dati And 4) = 4 Then
                            Coiltemp_.Value(Coiltemp_, 1)
                            Exit For
                        ElseIf dati And 4 Then
                            Exit For
                        Else
                            Coiltemp_.Value(Coiltemp_, 0)
                            Exit For
                        End If
                    End If
                Next


                ' Bit 3 (value 8).
                For k = 1 To Form1.CoilParametersPanes.Length - 1
                    Coiltemp_ = Form1.CoilParametersPanes(k)
                    If Coiltemp_.GetName() = "Revert encoder direction" Then
                        ' Example: dati "7" = 4 + 2 + 1 gives 7 And 8 = 0, so "Revert encoder
                        ' direction" is written 0, while the three lower panes are written 1.
                        If (dati And 8) = 8 Then
                            Coiltemp_.Value(Coiltemp_, 1)
                            Exit For
                        ElseIf dati And 8 Then
                            Exit For
                        Else
                            Coiltemp_.Value(Coiltemp_, 0)
                            Exit For
                        End If
                    End If
                Next


                ' Bit 4 (value 16).
                For k = 1 To Form1.CoilParametersPanes.Length - 1
                    Coiltemp_ = Form1.CoilParametersPanes(k)
                    If Coiltemp_.GetName() = "Invert Position feedback" Then
                        ' "Invert Position feedback" (bit 4) and "Invert speed feedback" (bit 6)
                        ' are separate bits. dati "80" = 64 + 16 sets both panes, and dati "16"
                        ' sets only this one.
                        If (dati And 16) = 16 Then
                            Coiltemp_.Value(Coiltemp_, 1)
                            Exit For
                        ElseIf dati And 16 Then
                            Exit For
                        Else
                            Coiltemp_.Value(Coiltemp_, 0)
                            Exit For
                        End If
                    End If
                Next


                ' Bit 5 (value 32).
                For k = 1 To Form1.CoilParametersPanes.Length - 1
                    Coiltemp_ = Form1.CoilParametersPanes(k)
                    If Coiltemp_.GetName() = "auto-phased motor" Then
                        ' Example: dati "32" gives 32 And 32 = 32, so this pane gets 1. dati "31"
                        ' sets bits 0-4 but gives 31 And 32 = 0, so this pane is written 0.
                        If (dati And 32) = 32 Then
                            Coiltemp_.Value(Coiltemp_, 1)
                            Exit For
                        ElseIf dati And 32 Then
                            Exit For
                        Else
                            Coiltemp_.Value(Coiltemp_, 0)
                            Exit For
                        End If
                    End If
                Next


                ' Bit 6 (value 64).
                For k = 1 To Form1.CoilParametersPanes.Length - 1
                    Coiltemp_ = Form1.CoilParametersPanes(k)
                    If Coiltemp_.GetName() = "Invert speed feedback" Then
                        ' Example: dati "64" gives 64 And 64 = 64, so this pane gets 1. dati "80"
                        ' also sets bit 4, as noted for the position feedback pane.
                        If (dati And 64) = 64 Then
                            Coiltemp_.Value(Coiltemp_, 1)
                            Exit For
                        ElseIf dati And 64 Then
                            Exit For
                        Else
                            Coiltemp_.Value(Coiltemp_, 0)
                            Exit For
                        End If
                    End If
                Next


                ' Bit 7 (value 128).
                For k = 1 To Form1.CoilParametersPanes.Length - 1
                    Coiltemp_ = Form1.CoilParametersPanes(k)
                    If Coiltemp_.GetName() = "Sensorless activation" Then
                        ' The two sensorless panes sit on adjacent bits 7 and 8. dati "384" = 256
                        ' + 128 sets both to 1, and dati "128" sets only "Sensorless activation".
                        If (dati And 128) = 128 Then
                            Coiltemp_.Value(Coiltemp_, 1)
                            Exit For
                        ElseIf dati And 128 Then
                            Exit For
                        Else
                            Coiltemp_.Value(Coiltemp_, 0)
                            Exit For
                        End If
                    End If
                Next


                ' Bit 8 (value 256).
                For k = 1 To Form1.CoilParametersPanes.Length - 1
                    Coiltemp_ = Form1.CoilParametersPanes(k)
                    If Coiltemp_.GetName() = "Sensorless deflux activation" Then
                        ' Example: dati "256" gives 256 And 256 = 256, so "Sensorless deflux
                        ' activation" gets 1 while "Sensorless activation" is written 0.
                        If (dati And 256) = 256 Then
                            Coiltemp_.Value(Coiltemp_, 1)
                            Exit For
                        ElseIf dati And 256 Then
                            Exit For
                        Else
                            Coiltemp_.Value(Coiltemp_, 0)
                            Exit For
                        End If
                    End If
                Next


                ' Bit 9 (value 512).
                For k = 1 To Form1.CoilParametersPanes.Length - 1
                    Coiltemp_ = Form1.CoilParametersPanes(k)
                    If Coiltemp_.GetName() = "Absolute encoder phasing start" Then
                        ' Example: dati "1536" = 1024 + 512 sets this pane to 1. The 1024 part has
                        ' no loop for this code, so it changes nothing and every other mapped pane
                        ' gets 0.
                        If (dati And 512) = 512 Then
                            Coiltemp_.Value(Coiltemp_, 1)
                            Exit For
                        ElseIf dati And 512 Then
                            Exit For
                        Else
                            Coiltemp_.Value(Coiltemp_, 0)
                            Exit For
                        End If
                    End If
                Next


                ' Bit 11 (value 2048). It directly follows bit 9.
                For k = 1 To Form1.CoilParametersPanes.Length - 1
                    Coiltemp_ = Form1.CoilParametersPanes(k)
                    If Coiltemp_.GetName() = "Reset position" Then
                        ' dati "1024" gives 1024 And 2048 = 0, so the unmapped bit 10 does not
                        ' spill into "Reset position". This pane shows 1 only when the 2048 bit
                        ' itself is set.
                        If (dati And 2048) = 2048 Then
                            Coiltemp_.Value(Coiltemp_, 1)
                            Exit For
                        ElseIf dati And 2048 Then
                            Exit For
                        Else
                            Coiltemp_.Value(Coiltemp_, 0)
                            Exit For
                        End If
                    End If
                Next


                ' Bit 12 (value 4096).
                For k = 1 To Form1.CoilParametersPanes.Length - 1
                    Coiltemp_ = Form1.CoilParametersPanes(k)
                    If Coiltemp_.GetName() = "Cut off power on 0 speed" Then
                        ' Example: dati "4096" gives 4096 And 4096 = 4096, so "Cut off power on 0
                        ' speed" gets 1 and the other mapped panes under this code get 0.
                        If (dati And 4096) = 4096 Then
                            Coiltemp_.Value(Coiltemp_, 1)
                            Exit For
                        ElseIf dati And 4096 Then
                            Exit For
                        Else
                            Coiltemp_.Value(Coiltemp_, 0)
                            Exit For
                        End If
                    End If
                Next


                ' Bit 13 (value 8192).
                For k = 1 To Form1.CoilParametersPanes.Length - 1
                    Coiltemp_ = Form1.CoilParametersPanes(k)
                    If Coiltemp_.GetName() = "Reset error" Then
                        ' Example: dati "8192" sets "Reset error" to 1. dati "12288" = 8192 + 4096
                        ' also sets "Cut off power on 0 speed" in the loop before.
                        If (dati And 8192) = 8192 Then
                            Coiltemp_.Value(Coiltemp_, 1)
                            Exit For
                        ElseIf dati And 8192 Then
                            Exit For
                        Else
                            Coiltemp_.Value(Coiltemp_, 0)
                            Exit For
                        End If
                    End If
                Next


                ' Bit 14 (value 16384).
                For k = 1 To Form1.CoilParametersPanes.Length - 1
                    Coiltemp_ = Form1.CoilParametersPanes(k)
                    If Coiltemp_.GetName() = "Torque limit on" Then
                        ' Example: dati "16384" gives 16384 And 16384 = 16384, so "Torque limit
                        ' on" gets 1 and every other pane handled by this code is written 0.
                        If (dati And 16384) = 16384 Then
                            Coiltemp_.Value(Coiltemp_, 1)
                            Exit For
                        ElseIf dati And 16384 Then
                            Exit For
                        Else
                            Coiltemp_.Value(Coiltemp_, 0)
                            Exit For
                        End If
                    End If
                Next


                ' Bit 15 (value 32768), the highest bit read.
                For k = 1 To Form1.CoilParametersPanes.Length - 1
                    Coiltemp_ = Form1.CoilParametersPanes(k)
                    If Coiltemp_.GetName() = "Software reset" Then
                        ' dati "32768" sets only this pane. dati "-32768", read as a
                        ' two's-complement whole number, has bit 15 set and bits 0-14 clear, so it
                        ' also sets only "Software reset" to 1.
                        If (dati And 32768) = 32768 Then
                            Coiltemp_.Value(Coiltemp_, 1)
                            Exit For
                        ElseIf dati And 32768 Then
                            Exit For
                        Else
                            Coiltemp_.Value(Coiltemp_, 0)
                            Exit For
                        End If
                    End If
                Next

            ' Bits 0-12 and 14-15 are mapped. Bit 13 (8192) has no pane here. Example: dati "4097"
            ' = 4096 + 1 sets "STO controlword" and "EEPROM total cleaning" to 1 and the rest to
            ' 0.
            Case "2019"
                ' The name Coiltemp_ is scoped to its Case block, so each code declares its own
                ' variable. The loops below rebind it before every use, just as in the 2018 block.
                Dim Coiltemp_ As New CoilParameter
                ' Bit 0 (value 1).
                For k = 1 To Form1.CoilParametersPanes.Length - 1
                    Coiltemp_ = Form1.CoilParametersPanes(k)
                    ' Example: dati "1" gives 1 And 1 = 1, so "STO controlword" gets 1. This is
                    ' the first pane written for code 2019.
                    If Coiltemp_.GetName() = "STO controlword" Then

                        If (dati And 1) = 1 Then
                            Coiltemp_.Value(Coiltemp_, 1)
                            Exit For
                        ElseIf dati And 1 Then
                            Exit For
                        Else
                            Coiltemp_.Value(Coiltemp_, 0)
                            Exit For
                        End If
                    End If
                Next

                ' Bit 1 (value 2).
                For k = 1 To Form1.CoilParametersPanes.Length - 1
                    Coiltemp_ = Form1.CoilParametersPanes(k)
                    ' This name differs from the 201B pane "READY TO SWITCH ON", so code 2019 and
                    ' code 201B update different panes even though their labels look alike.
                    If Coiltemp_.GetName() = "Ready to switch on is reached at start up" Then

                        ' Example: dati "6" = 4 + 2 sets this pane and "Operation enabled is
                        ' reached at start up" to 1, and leaves "STO controlword" at 0.
                        If (dati And 2) = 2 Then
                            Coiltemp_.Value(Coiltemp_, 1)
                            Exit For
                        ElseIf dati And 2 Then
                            Exit For
                        Else
                            Coiltemp_.Value(Coiltemp_, 0)
                            Exit For
                        End If
                    End If
                Next

                ' Bit 2 (value 4).
                For k = 1 To Form1.CoilParametersPanes.Length - 1
                    Coiltemp_ = Form1.CoilParametersPanes(k)
                    ' Like the bit 1 pane, this name is distinct from the 201B pane "OPERATION
                    ' ENABLED", so each code refreshes its own pane set without touching the
                    ' other's.
                    If Coiltemp_.GetName() = "Operation enabled is reached at start up" Then

                        If (dati And 4) = 4 Then
                            Coiltemp_.Value(Coiltemp_, 1)
                            Exit For
                        ElseIf dati And 4 Then
                            Exit For
                        Else
                            Coiltemp_.Value(Coiltemp_, 0)
                            Exit For
                        End If
                    End If
                Next

                ' Bit 3 (value 8).
                For k = 1 To Form1.CoilParametersPanes.Length - 1
                    Coiltemp_ = Form1.CoilParametersPanes(k)
                    If Coiltemp_.GetName() = "EMCY-code" Then

                        ' Example: dati "8" gives 8 And 8 = 8, so "EMCY-code" gets 1. dati "0"
                        ' writes 0 to every pane mapped under this code.
                        If (dati And 8) = 8 Then
                            Coiltemp_.Value(Coiltemp_, 1)
                            Exit For
                        ElseIf dati And 8 Then
                            Exit For
                        Else
                            Coiltemp_.Value(Coiltemp_, 0)
                            Exit For
                        End If
                    End If
                Next

                ' Bit 4 (value 16).
                For k = 1 To Form1.CoilParametersPanes.Length - 1
                    Coiltemp_ = Form1.CoilParametersPanes(k)
                    If Coiltemp_.GetName() = "Brake holding function activation" Then

                        ' The three brake panes use bits 4, 7 and 8. dati "400" = 256 + 128 + 16
                        ' sets all three to 1 in one call.
                        If (dati And 16) = 16 Then
                            Coiltemp_.Value(Coiltemp_, 1)
                            Exit For
                        ElseIf dati And 16 Then
                            Exit For
                        Else
                            Coiltemp_.Value(Coiltemp_, 0)
                            Exit For
                        End If
                    End If
                Next

                ' Bit 5 (value 32).
                For k = 1 To Form1.CoilParametersPanes.Length - 1
                    Coiltemp_ = Form1.CoilParametersPanes(k)
                    If Coiltemp_.GetName() = "Encoder check" Then

                        ' Example: dati "96" = 64 + 32 sets "Encoder check" and "Thermistor check
                        ' activation" to 1, and every other pane mapped under 2019 to 0.
                        If (dati And 32) = 32 Then
                            Coiltemp_.Value(Coiltemp_, 1)
                            Exit For
                        ElseIf dati And 32 Then
                            Exit For
                        Else
                            Coiltemp_.Value(Coiltemp_, 0)
                            Exit For
                        End If
                    End If
                Next

                ' Bit 6 (value 64).
                For k = 1 To Form1.CoilParametersPanes.Length - 1
                    Coiltemp_ = Form1.CoilParametersPanes(k)
                    If Coiltemp_.GetName() = "Thermistor check activation" Then

                        If (dati And 64) = 64 Then
                            Coiltemp_.Value(Coiltemp_, 1)
                            Exit For
                        ElseIf dati And 64 Then
                            Exit For
                        Else
                            Coiltemp_.Value(Coiltemp_, 0)
                            Exit For
                        End If
                    End If
                Next

                ' Bit 7 (value 128).
                For k = 1 To Form1.CoilParametersPanes.Length - 1
                    Coiltemp_ = Form1.CoilParametersPanes(k)
                    If Coiltemp_.GetName() = "Brake activation" Then

                        ' Example: dati "128" sets "Brake activation" to 1 but writes 0 to "Brake
                        ' value", because 128 And 256 = 0.
                        If (dati And 128) = 128 Then
                            Coiltemp_.Value(Coiltemp_, 1)
                            Exit For
                        ElseIf dati And 128 Then
                            Exit For
                        Else
                            Coiltemp_.Value(Coiltemp_, 0)
                            Exit For
                        End If
                    End If
                Next

                ' Bit 8 (value 256).
                For k = 1 To Form1.CoilParametersPanes.Length - 1
                    Coiltemp_ = Form1.CoilParametersPanes(k)
                    If Coiltemp_.GetName() = "Brake value" Then

                        ' Example: dati "256" sets "Brake value" to 1 and "Brake activation" to 0.
                        ' The two brake panes therefore reflect independent bits.
                        If (dati And 256) = 256 Then
                            Coiltemp_.Value(Coiltemp_, 1)
                            Exit For
                        ElseIf dati And 256 Then
                            Exit For
                        Else
                            Coiltemp_.Value(Coiltemp_, 0)
                            Exit For
                        End If
                    End If
                Next

                ' Bit 9 (value 512).
                For k = 1 To Form1.CoilParametersPanes.Length - 1
                    Coiltemp_ = Form1.CoilParametersPanes(k)
                    If Coiltemp_.GetName() = "EEPROM diagnostic log cleaning" Then

                        ' The four EEPROM panes sit on adjacent bits 9 to 12. dati "7680" = 4096 +
                        ' 2048 + 1024 + 512 sets all four to 1.
                        If (dati And 512) = 512 Then
                            Coiltemp_.Value(Coiltemp_, 1)
                            Exit For
                        ElseIf dati And 512 Then
                            Exit For
                        Else
                            Coiltemp_.Value(Coiltemp_, 0)
                            Exit For
                        End If
                    End If
                Next
                ' Bit 10 (value 1024).
                For k = 1 To Form1.CoilParametersPanes.Length - 1
                    Coiltemp_ = Form1.CoilParametersPanes(k)
                    If Coiltemp_.GetName() = "EEPROM autophasing data cleaning" Then

                        ' Here bit 10 (1024) is mapped, unlike in code 2018. dati "1024" sets
                        ' "EEPROM autophasing data cleaning" to 1 under 2019, but it changes
                        ' nothing under 2018 except zeroing that code's panes.
                        If (dati And 1024) = 1024 Then
                            Coiltemp_.Value(Coiltemp_, 1)
                            Exit For
                        ElseIf dati And 1024 Then
                            Exit For
                        Else
                            Coiltemp_.Value(Coiltemp_, 0)
                            Exit For
                        End If
                    End If
                Next
                ' Bit 11 (value 2048).
                For k = 1 To Form1.CoilParametersPanes.Length - 1
                    Coiltemp_ = Form1.CoilParametersPanes(k)
                    If Coiltemp_.GetName() = "EEPROM parameters cleaning" Then

                        ' Example: dati "2048" gives 2048 And 2048 = 2048, so "EEPROM parameters
                        ' cleaning" gets 1 and the other three EEPROM panes get 0.
                        If (dati And 2048) = 2048 Then
                            Coiltemp_.Value(Coiltemp_, 1)
                            Exit For
                        ElseIf dati And 2048 Then
                            Exit For
                        Else
                            Coiltemp_.Value(Coiltemp_, 0)
                            Exit For
                        End If
                    End If
                Next
                ' Bit 12 (value 4096).
                For k = 1 To Form1.CoilParametersPanes.Length - 1
                    Coiltemp_ = Form1.CoilParametersPanes(k)
                    If Coiltemp_.GetName() = "EEPROM total cleaning" Then

                        ' Example: dati "4097" (from the case comment) gives 4097 And 4096 = 4096,
                        ' so "EEPROM total cleaning" gets 1.
                        If (dati And 4096) = 4096 Then
                            Coiltemp_.Value(Coiltemp_, 1)
                            Exit For
                        ElseIf dati And 4096 Then
                            Exit For
                        Else
                            Coiltemp_.Value(Coiltemp_, 0)
                            Exit For
                        End If
                    End If
                Next

                ' Bit 14 (value 16384). It directly follows bit 12.
                For k = 1 To Form1.CoilParametersPanes.Length - 1
                    Coiltemp_ = Form1.CoilParametersPanes(k)
                    ' dati "8192" sets only the unmapped bit 13, so a call with it writes 0 to
                    ' every pane under this code. Example: dati "16384" sets only "Direction
                    ' change lock".
                    If Coiltemp_.GetName() = "Direction change lock" Then

                        If (dati And 16384) = 16384 Then
                            Coiltemp_.Value(Coiltemp_, 1)
                            Exit For
                        ElseIf dati And 16384 Then
                            Exit For
                        Else
                            Coiltemp_.Value(Coiltemp_, 0)
                            Exit For
                        End If
                    End If
                Next

                ' Bit 15 (value 32768).
                For k = 1 To Form1.CoilParametersPanes.Length - 1
                    Coiltemp_ = Form1.CoilParametersPanes(k)
                    If Coiltemp_.GetName() = "TDI via digital input enable" Then

                        ' Example: dati "32768" gives 32768 And 32768 = 32768, so "TDI via digital
                        ' input enable" gets 1. This is the last pane written for code 2019.
                        If (dati And 32768) = 32768 Then
                            Coiltemp_.Value(Coiltemp_, 1)
                            Exit For
                        ElseIf dati And 32768 Then
                            Exit For
                        Else
                            Coiltemp_.Value(Coiltemp_, 0)
                            Exit For
                        End If
                    End If
                Next
            ' Only bits 0-9 are mapped, and bits 10-15 are ignored. Several state panes can show 1
            ' at once, because each bit is written independently. Example: dati "40" = 32 + 8
            ' turns on "READY TO SWITCH ON" and "OPERATION ENABLED".
            Case "201B"
                ' The 201B pane names differ from those used by 2018 and 2019, so a 201B call
                ' leaves the other codes' panes as they were.
                Dim Coiltemp_ As New CoilParameter
                ' Bit 0 (value 1).
                For k = 1 To Form1.CoilParametersPanes.Length - 1
                    Coiltemp_ = Form1.CoilParametersPanes(k)
                    ' Example: dati "1" gives 1 And 1 = 1, so "START" gets 1 and the other nine
                    ' 201B panes get 0.
                    If Coiltemp_.GetName() = "START" Then

                        If (dati And 1) = 1 Then
                            Coiltemp_.Value(Coiltemp_, 1)
                            Exit For
                        ElseIf dati And 1 Then
                            Exit For
                        Else
                            Coiltemp_.Value(Coiltemp_, 0)
                            Exit For
                        End If
                    End If
                Next
                ' Bit 1 (value 2).
                For k = 1 To Form1.CoilParametersPanes.Length - 1
                    Coiltemp_ = Form1.CoilParametersPanes(k)
                    ' Example: dati "6" = 4 + 2 sets "NOT READY TO SWITCH ON" and "SWITCH ON
                    ' DISABLED" to 1 together. Nothing here stops two state panes from being on at
                    ' once.
                    If Coiltemp_.GetName() = "NOT READY TO SWITCH ON" Then

                        If (dati And 2) = 2 Then
                            Coiltemp_.Value(Coiltemp_, 1)
                            Exit For
                        ElseIf dati And 2 Then
                            Exit For
                        Else
                            Coiltemp_.Value(Coiltemp_, 0)
                            Exit For
                        End If
                    End If
                Next
                ' Bit 2 (value 4).
                For k = 1 To Form1.CoilParametersPanes.Length - 1
                    Coiltemp_ = Form1.CoilParametersPanes(k)
                    If Coiltemp_.GetName() = "SWITCH ON DISABLED" Then

                        If (dati And 4) = 4 Then
                            Coiltemp_.Value(Coiltemp_, 1)
                            Exit For
                        ElseIf dati And 4 Then
                            Exit For
                        Else
                            Coiltemp_.Value(Coiltemp_, 0)
                            Exit For
                        End If
                    End If
                Next
                ' Bit 3 (value 8).
                For k = 1 To Form1.CoilParametersPanes.Length - 1
                    Coiltemp_ = Form1.CoilParametersPanes(k)
                    If Coiltemp_.GetName() = "READY TO SWITCH ON" Then

                        ' Example: dati "8" gives 8 And 8 = 8, so "READY TO SWITCH ON" gets 1.
                        ' dati "40" from the case comment also sets "OPERATION ENABLED".
                        If (dati And 8) = 8 Then
                            Coiltemp_.Value(Coiltemp_, 1)
                            Exit For
                        ElseIf dati And 8 Then
                            Exit For
                        Else
                            Coiltemp_.Value(Coiltemp_, 0)
                            Exit For
                        End If
                    End If
                Next
                ' Bit 4 (value 16).
                For k = 1 To Form1.CoilParametersPanes.Length - 1
                    Coiltemp_ = Form1.CoilParametersPanes(k)
                    If Coiltemp_.GetName() = "SWITCHED ON" Then

                        ' Example: dati "16" gives 16 And 16 = 16, so "SWITCHED ON" gets 1. dati
                        ' "48" = 32 + 16 sets it together with "OPERATION ENABLED".
                        If (dati And 16) = 16 Then
                            Coiltemp_.Value(Coiltemp_, 1)
                            Exit For
                        ElseIf dati And 16 Then
                            Exit For
                        Else
                            Coiltemp_.Value(Coiltemp_, 0)
                            Exit For
                        End If
                    End If
                Next
                ' Bit 5 (value 32).
                For k = 1 To Form1.CoilParametersPanes.Length - 1
                    Coiltemp_ = Form1.CoilParametersPanes(k)
                    If Coiltemp_.GetName() = "OPERATION ENABLED" Then

                        If (dati And 32) = 32 Then
                            Coiltemp_.Value(Coiltemp_, 1)
                            Exit For
                        ElseIf dati And 32 Then
                            Exit For
                        Else
                            Coiltemp_.Value(Coiltemp_, 0)
                            Exit For
                        End If
                    End If
                Next
                ' Bit 6 (value 64).
                For k = 1 To Form1.CoilParametersPanes.Length - 1
                    Coiltemp_ = Form1.CoilParametersPanes(k)
                    If Coiltemp_.GetName() = "QUICK STOP ACTIVE" Then

                        If (dati And 64) = 64 Then
                            ' Example: dati "64" sets "QUICK STOP ACTIVE" to 1 and writes 0 to the
                            ' other nine panes mapped under 201B.
                            Coiltemp_.Value(Coiltemp_, 1)
                            Exit For
                        ElseIf dati And 64 Then
                            Exit For
                        Else
                            Coiltemp_.Value(Coiltemp_, 0)
                            Exit For
                        End If
                    End If
                Next
                ' Bit 7 (value 128).
                For k = 1 To Form1.CoilParametersPanes.Length - 1
                    Coiltemp_ = Form1.CoilParametersPanes(k)
                    ' Example: dati "384" = 256 + 128 sets "FAULT" and "FAULT REACTION ACTIVE" to
                    ' 1, while dati "128" sets only "FAULT".
                    If Coiltemp_.GetName() = "FAULT" Then

                        If (dati And 128) = 128 Then
                            Coiltemp_.Value(Coiltemp_, 1)
                            Exit For
                        ElseIf dati And 128 Then
                            Exit For
                        Else
                            Coiltemp_.Value(Coiltemp_, 0)
                            Exit For
                        End If
                    End If
                Next
                ' Bit 8 (value 256).
                For k = 1 To Form1.CoilParametersPanes.Length - 1
                    Coiltemp_ = Form1.CoilParametersPanes(k)
                    If Coiltemp_.GetName() = "FAULT REACTION ACTIVE" Then

                        If (dati And 256) = 256 Then
                            Coiltemp_.Value(Coiltemp_, 1)
                            Exit For
                        ElseIf dati And 256 Then
                            Exit For
                        Else
                            Coiltemp_.Value(Coiltemp_, 0)
                            Exit For
                        End If
                    End If
                Next

                ' Bit 9 (value 512), the highest bit read for this code.
                For k = 1 To Form1.CoilParametersPanes.Length - 1
                    Coiltemp_ = Form1.CoilParametersPanes(k)
                    ' Example: dati "512" sets "Power off reset" to 1. dati "1024" sets only an
                    ' ignored bit, so it writes 0 to all ten 201B panes.
                    If Coiltemp_.GetName() = "Power off reset" Then

                        If (dati And 512) = 512 Then
                            Coiltemp_.Value(Coiltemp_, 1)
                            Exit For
                        ElseIf dati And 512 Then
                            Exit For
                        Else
                            Coiltemp_.Value(Coiltemp_, 0)
                            Exit For
                        End If
                    End If
                Next


        End Select

    End Sub


End Module
