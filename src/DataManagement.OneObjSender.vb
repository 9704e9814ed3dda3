' Looks up a named parameter in CAN_OBJECTS and sends one read or write request for it, either as
' a CAN message through CANWriteLog or as a Modbus frame through ModbusWriteLog, depending on
' which connection flag on Form1 is set. CAN is checked first, so it wins if both flags are on.
' Write values come from the Value argument or from the parameter's on-screen control through
' GetfromControl, and DataConvert turns them into hex. For Modbus holding registers, two
' parameters that share one register are merged into a single 16-bit value before sending. The
' function code, register address and payload are also left on Form1 for other code to read.
Imports System.IO.Ports
Imports System.Threading
Imports ScottPlot
Imports ScottPlot.Plottable

Partial Module DataManagement

    ''' <summary>
    ''' Objname may be a parameter name or a control name, in any case and with or without spaces.
    ''' RequestType is case-insensitive; only "read" and "write" lead to a send. Value overrides the
    ''' control's value on writes.
    ''' </summary>
    Public Sub OneObjSender(Objname As String, RequestType As String, Optional Value As String = Nothing, Optional IsFromControlPanel As Boolean = False)
        ' While a file is loading, requests are dropped unless ReadAllOn is set.
        If Form1.IsLoadingfile = True And Form1.ReadAllOn = False Then Exit Sub
        Dim Objparam As String
        Dim ObjControl As String
        Dim ObjName2 As String
        Dim sendSPIDACmessage, sendSPIDACmessage2, ModbusAddress, ModbusOffset, SendSPIDACMsg As String

        RequestType = LCase(RequestType)
        ' Most handled paths end with Exit For, so only the first matching object is sent. A path
        ' that sends nothing lets the search go on to later matches, for example an unknown
        ' request type on CAN or a write to an Input register.
        For Each tmpVals In CAN_OBJECTS
            Objparam = ""
            ObjControl = ""
            ObjName2 = ""
            Objparam = LCase(tmpVals.name)
            ObjControl = LCase(tmpVals.control)

            Objname = LCase(Objname)
            ObjName2 = Objname
            ' With spaces removed, a request for "Gain Ch1" also matches an object named
            ' "gainch1".
            ObjName2 = Objname.Replace(" ", "")
            If Objparam = Objname Or ObjControl = Objname Or Objparam = ObjName2 Or ObjControl = ObjName2 Then
                If Form1.ConnCAN = True Then
                    If RequestType = "write" Then
                        ' The command prefix depends on Type in three bands: 0–1, 2–3 and 4–6. A
                        ' Type outside 0–6 leaves the prefix empty.
                        Select Case tmpVals.Type
                            Case 0, 1
                                sendSPIDACmessage = "2F"
                            Case 2, 3
                                sendSPIDACmessage = "2B"
                            Case 4, 5, 6
                                sendSPIDACmessage = "23"
                        End Select
                    ElseIf RequestType = "read" Then
                        Select Case tmpVals.Type
                            Case 0, 1
                                sendSPIDACmessage = "4F"
                            Case 2, 3
                                sendSPIDACmessage = "4B"
                            Case 4, 5, 6
                                sendSPIDACmessage = "43"
                        End Select
                    End If

                    ModbusAddress = String.Format("{0:X4}", tmpVals.Index)
                    ' Swaps the two bytes of the 4-digit hex index so the low byte goes first. For
                    ' example, Index &H2001 gives "2001", which becomes "0120".
                    ModbusAddress = ModbusAddress(2) + ModbusAddress(3) + ModbusAddress(0) + ModbusAddress(1)

                    ' Coil objects always use sub-index 00. Other objects use their SubIndex as
                    ' two hex digits.
                    If tmpVals.register = "Coil" Then
                        ModbusOffset = "00"
                    Else
                        ModbusOffset = String.Format("{0:X2}", tmpVals.SubIndex)
                    End If

                    If RequestType = "write" Then
                        ' In VB, Nothing compares equal to "", so a missing Value also takes this
                        ' branch and reads the control instead.
                        If Value = "" And tmpVals.mode <> "Coil" Then
                            SendSPIDACMsg = GetfromControl(tmpVals.name, tmpVals.mode)
                            SendSPIDACMsg = DataConvert.DecimalToHexMessage(SendSPIDACMsg, tmpVals.type, False)
                        ElseIf tmpVals.mode = "Combo" Then
                            ' Values from the control panel are converted directly. Other Combo
                            ' writes use Value if given, else the control.
                            If IsFromControlPanel = True Then
                                SendSPIDACMsg = DataConvert.DecimalToHexMessage(Value, tmpVals.type, False)
                            Else
                                If Value Is Nothing Then
                                    SendSPIDACMsg = GetfromControl(tmpVals.name, tmpVals.mode)
                                    SendSPIDACMsg = DataConvert.DecimalToHexMessage(SendSPIDACMsg, tmpVals.type, False)
                                Else
                                    SendSPIDACMsg = Value
                                    SendSPIDACMsg = DataConvert.DecimalToHexMessage(SendSPIDACMsg, tmpVals.type, False)
                                End If
                            End If
                        ElseIf tmpVals.register = "Coil" Then
                            ' The value for a coil on CAN comes from CallCoilValue, keyed by the
                            ' object's index in hex.
                            SendSPIDACMsg = CallCoilValue(Hex(tmpVals.index), "")
                            SendSPIDACMsg = DataConvert.DecimalToHexMessage(SendSPIDACMsg, tmpVals.type, False)
                        Else
                            SendSPIDACMsg = DataConvert.DecimalToHexMessage(Value, tmpVals.type, False)
                        End If

                        ' If conversion produced nothing, the loop ends without sending.
                        If SendSPIDACMsg = "" Then Exit For
                        ' The frame is the node address, "8", the command prefix, the swapped
                        ' index, the sub-index and the data hex, joined in that order.
                        sendSPIDACmessage2 = Form1.AddressCAN + "8" + sendSPIDACmessage + ModbusAddress + ModbusOffset + SendSPIDACMsg


                        Form1.MemoValue = SendSPIDACMsg
                        ' The pauses before and after each send block the calling thread for about
                        ' 50 ms per write.
                        Thread.Sleep(30)
                        CANWriteLog(sendSPIDACmessage2)
                        Thread.Sleep(20)
                        Exit For
                    ElseIf RequestType = "read" Then
                        ' A read still carries a data field, made of eight zero digits.
                        SendSPIDACMsg = "00000000"
                        CANWriteLog(Form1.AddressCAN + "8" + sendSPIDACmessage + ModbusAddress + ModbusOffset + SendSPIDACMsg)
                        Exit For
                    End If
                ElseIf Form1.ConnModbus Then
                    Dim ModbusID As String = Form1.AddressHex
                    Dim ModbusFunHex As String = ""
                    Dim ModbusAddressHex As String = ""
                    Dim ModbusRegHex As String = ""
                    Dim ModbusValueHex As String = ""
                    Dim SendModbusMsgOK() As Byte = {}
                    Dim IsWriteModbusMsg As Boolean = False

                    'Set ModbusID Section
                    ModbusAddressHex = Hex(tmpVals.ModbusAddr - 1)
                    ' The register address is the configured ModbusAddr minus one, written as 4
                    ' hex digits. For example, ModbusAddr 40 gives "0027". This overwrites the
                    ' value set on the line above.
                    ModbusAddressHex = String.Format("{0:X4}", (tmpVals.ModbusAddr - 1))
                    Form1.MemoIndex = ModbusAddressHex

                    'Set Function Code Section
                    If tmpVals.Register = "Hold" Then
                        ' These are standard Modbus function codes: 03 reads holding registers and
                        ' 10 (hex) writes multiple registers.
                        If RequestType = "read" Then
                            ModbusFunHex = "03"
                        ElseIf RequestType = "write" Then
                            ModbusFunHex = "10"
                            IsWriteModbusMsg = True
                        End If


                        ' An empty write value is taken from the parameter's control before
                        ' conversion.
                        If RequestType = "write" AndAlso Value = "" Then Value = GetfromControl(tmpVals.name, tmpVals.mode)
                        ' Types above 3 span two 16-bit registers. A read asks for 2 registers. A
                        ' write sends a count of 2 plus a byte count of 4. Types 0–3 use one
                        ' register and 2 bytes.
                        If tmpVals.Type > 3 Then
                            If RequestType = "read" Then
                                ModbusRegHex = "0002"
                            ElseIf RequestType = "write" Then
                                ModbusRegHex = "000204"
                                IsWriteModbusMsg = True
                                ModbusValueHex = DataConvert.DecimalToHexMessage(Value, tmpVals.Type, IsWriteModbusMsg)
                            End If
                        ElseIf tmpVals.Type <= 3 Then
                            If RequestType = "read" Then
                                ModbusRegHex = "0001"
                            ElseIf RequestType = "write" Then
                                ModbusRegHex = "000102"
                                IsWriteModbusMsg = True
                                ModbusValueHex = DataConvert.DecimalToHexMessage(Value, tmpVals.Type, IsWriteModbusMsg)
                            End If
                        End If

                        Form1.ModbusFunction = ModbusFunHex


                        Dim SPIDACch1s1 As String = ""
                        Dim SPIDACch1s2 As String = ""
                        If RequestType = "write" Then
                            ' These channel selectors share one register. Each side is converted
                            ' separately, and characters 3–4 of each result are joined: the second
                            ' object's characters become the high byte and the first object's the
                            ' low byte. For example, "00CD" and "00AB" give "CDAB".
                            If tmpVals.control = "SPIDACchannelsel1" Or tmpVals.control = "SPIDACchannelsel2" Then
                                SPIDACch1s1 = GetfromControl(ParameterLibrary.CAN_OBJECTS(0).name, ParameterLibrary.CAN_OBJECTS(0).mode)
                                SPIDACch1s2 = GetfromControl(ParameterLibrary.CAN_OBJECTS(1).name, ParameterLibrary.CAN_OBJECTS(1).mode)

                                SPIDACch1s1 = DataConvert.DecimalToHexMessage(SPIDACch1s1, ParameterLibrary.CAN_OBJECTS(0).type, False)
                                SPIDACch1s2 = DataConvert.DecimalToHexMessage(SPIDACch1s2, ParameterLibrary.CAN_OBJECTS(1).type, False)

                                ModbusValueHex = Mid(SPIDACch1s2, 3, 2) + Mid(SPIDACch1s1, 3, 2)

                            ElseIf tmpVals.control = "SPIDACchannelsel3" Or tmpVals.control = "SPIDACchannelsel4" Then
                                SPIDACch1s1 = GetfromControl(ParameterLibrary.CAN_OBJECTS(2).name, ParameterLibrary.CAN_OBJECTS(2).mode)
                                SPIDACch1s2 = GetfromControl(ParameterLibrary.CAN_OBJECTS(3).name, ParameterLibrary.CAN_OBJECTS(3).mode)

                                SPIDACch1s1 = DataConvert.DecimalToHexMessage(SPIDACch1s1, ParameterLibrary.CAN_OBJECTS(2).type, False)
                                SPIDACch1s2 = DataConvert.DecimalToHexMessage(SPIDACch1s2, ParameterLibrary.CAN_OBJECTS(3).type, False)

                                ModbusValueHex = Mid(SPIDACch1s2, 3, 2) + Mid(SPIDACch1s1, 3, 2)
                            ElseIf tmpVals.bithl = "H" Then
                                'Search Low Bit
                                For Each ModbusObj In CAN_OBJECTS
                                    If tmpVals.modbusAddr = ModbusObj.modbusAddr AndAlso ModbusObj.bithl = "L" Then
                                        SPIDACch1s1 = GetfromControl(ModbusObj.name, ModbusObj.mode)
                                        SPIDACch1s1 = DataConvert.DecimalToHexMessage(SPIDACch1s1, ModbusObj.type, False)

                                        ' Characters 3–4 of this object's own converted value are
                                        ' kept as the high byte. This relies on ModbusValueHex
                                        ' having been set by the width branch above.
                                        ModbusValueHex = Mid(ModbusValueHex, 3, 2) + Mid(SPIDACch1s1, 3, 2)
                                        Exit For
                                    End If
                                Next
                            ElseIf tmpVals.bithl = "L" Then
                                For Each ModbusObj In CAN_OBJECTS
                                    ' This mirrors the high-byte case: the partner marked "H"
                                    ' supplies the high byte, and this object's value stays in the
                                    ' low byte.
                                    If tmpVals.modbusAddr = ModbusObj.modbusAddr AndAlso ModbusObj.bithl = "H" Then
                                        SPIDACch1s1 = GetfromControl(ModbusObj.name, ModbusObj.mode)
                                        SPIDACch1s1 = DataConvert.DecimalToHexMessage(SPIDACch1s1, ModbusObj.type, False)

                                        ModbusValueHex = Mid(SPIDACch1s1, 3, 2) + Mid(ModbusValueHex, 3, 2)
                                        Exit For
                                    End If
                                Next
                            End If
                        End If

                        'Add cheksum
                        If ModbusValueHex = "" Then
                            ' Reads have no value field, so only the ID, function, address and
                            ' count go to ModbusWriteCRCalc. Its byte array is what gets sent.
                            SendModbusMsgOK = DataConvert.ModbusWriteCRCalc(ModbusID + ModbusFunHex + ModbusAddressHex + ModbusRegHex)
                        Else
                            SendModbusMsgOK = DataConvert.ModbusWriteCRCalc(ModbusID + ModbusFunHex + ModbusAddressHex + ModbusRegHex + ModbusValueHex)
                        End If

                        Thread.Sleep(30)
                        ModbusWriteLog(SendModbusMsgOK)
                        Thread.Sleep(20)
                        Exit For
                    ElseIf tmpVals.Register = "Input" Then
                        If RequestType = "read" Then
                            ModbusFunHex = "04"
                            ' Input reads always ask for two registers, whatever the object's
                            ' Type. Writes to Input registers send nothing.
                            ModbusRegHex = "0002"
                            Form1.ModbusFunction = ModbusFunHex
                            SendModbusMsgOK = DataConvert.ModbusWriteCRCalc(ModbusID + ModbusFunHex + ModbusAddressHex + ModbusRegHex)
                            ModbusWriteLog(SendModbusMsgOK)
                            Exit For
                        End If
                    ElseIf tmpVals.Register = "Coil" Then
                        If RequestType = "read" Then
                            ' These are standard Modbus function codes: 01 reads coils and 05
                            ' writes a single coil.
                            ModbusFunHex = "01"
                        ElseIf RequestType = "write" Then
                            ModbusFunHex = "05"
                            IsWriteModbusMsg = True
                        End If

                        Form1.ModbusFunction = ModbusFunHex

                        If RequestType = "read" Then
                            ModbusRegHex = "0001"
                            SendModbusMsgOK = DataConvert.ModbusWriteCRCalc(ModbusID + ModbusFunHex + ModbusAddressHex + ModbusRegHex)
                            ModbusWriteLog(SendModbusMsgOK)
                            Exit For
                        End If

                        If RequestType = "write" Then
                            ' Modbus encodes coil ON as FF00 and OFF as 0000. Any Value other than
                            ' "1" or "0" leaves the value field empty.
                            If Value = "1" Then
                                ModbusValueHex = "FF00"
                            ElseIf Value = "0" Then
                                ModbusValueHex = "0000"
                            End If
                            ' Function 05 takes an address and a value but no register count, so
                            ' ModbusRegHex is left out of the frame.
                            SendModbusMsgOK = DataConvert.ModbusWriteCRCalc(ModbusID + ModbusFunHex + ModbusAddressHex + ModbusValueHex)
                            ModbusWriteLog(SendModbusMsgOK)
                            Exit For
                        End If
                    End If
                End If
            End If
        Next
    End Sub



End Module
