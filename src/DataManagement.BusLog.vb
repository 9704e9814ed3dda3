' Logs CAN and Modbus traffic as rows inserted at the top of Form1's DataGridCAN and
' DataGridModbus, and sends outgoing frames on CANPort or ModbusPort. Outgoing CAN command strings
' are written with a "t" prefix and CRLF, then cut into fields that GridFormat_CAN uppercases and
' arranges by which fields are present. Outgoing Modbus byte frames are hex-encoded, split by
' function code, logged, and used to set Form1.NRegisterModbus to the expected reply size before
' the raw bytes are written. Received Modbus hex strings are split the same way, and
' Form1.IsDifferentMessage switches CAN logging between raw and split layouts.
Partial Module DataManagement

    Public Sub GridFormat_CAN(ByVal Comtype As String, ByVal Addr As String, ByVal length As String, ByVal index As String, ByVal data As String, ByVal time As String)
        ' The first two characters of index become the read/write column and the rest stays as the
        ' index, so "ab1234" gives rw "AB" and index "1234".
        Dim rw As String = Mid(UCase(index), 1, 2)
        index = Mid(UCase(index), 3)
        Comtype = UCase(Comtype)
        Addr = UCase(Addr)
        length = UCase(length)
        data = UCase(data)

        ' This check comes before the address test, so in this mode a row with only type, data and
        ' time is logged even when Addr is empty.
        If Form1.IsDifferentMessage Then
            Form1.DataGridCAN.Rows.Insert(0, Comtype, "", "", "", "", UCase(data), time)
            Exit Sub
        End If

        If (Addr = "") Then
            Exit Sub
        End If

        ' Address "00" rows keep the fields as given and skip the byte swap below.
        If (Addr = "00") Then
            Form1.DataGridCAN.Rows.Insert(0, Comtype, Addr, length, rw, index, data, time)
            Exit Sub
        End If

        If (length = "1") Then
            index = UCase(Mid(index, 1, 2) + Mid(index, 3, 4) + Mid(index, 7, 2))
            Form1.DataGridCAN.Rows.Insert(0, Comtype, Addr, length, "", "", rw, time)
            Exit Sub
        End If

        ' The next two cases cover frames with no index or no data, which are logged without the
        ' swap.
        If (index = "") Then
            Form1.DataGridCAN.Rows.Insert(0, Comtype, Addr, length, "", "", data, time)
            Exit Sub
        End If

        If (data = "") Then
            Form1.DataGridCAN.Rows.Insert(0, Comtype, Addr, "", "", index, "", time)
            Exit Sub
        End If

        ' The first four index characters are treated as two bytes and exchanged, then the next
        ' two follow after two spaces, so "1020AB" becomes "2010  AB". An index under four
        ' characters throws at tmp(2), shows a message, and is logged unchanged.
        Try
            'Conversion Little to Big Endian
            Dim dataIdx As String = Mid(index, 5, 2)
            Dim tmp As String = Mid(index, 1, 4)
            Dim swap As String
            swap = tmp(2) + tmp(3) + tmp(0) + tmp(1)
            index = UCase(swap + "  " + dataIdx)
        Catch ex As Exception
            MsgBox("Error message:" + vbNewLine + ex.Message, MsgBoxStyle.Information)
        End Try

        ' Only "RX" and "TX" produce a row here, both with the same layout; any other type is
        ' dropped.
        If (Comtype = "RX") Then
            Form1.DataGridCAN.Rows.Insert(0, Comtype, Addr, length, rw, index, data, time)
            Exit Sub
        ElseIf (Comtype = "TX") Then
            Form1.DataGridCAN.Rows.Insert(0, Comtype, Addr, length, rw, index, data, time)
            Exit Sub
        End If

    End Sub
    ''' <summary>
    ''' Pads values to fixed hex widths: two characters for address, function and byte count, and
    ''' four for index. Data pads to two characters for function "01" and to eight otherwise. Longer
    ''' or empty strings are left unchanged.
    ''' </summary>
    Public Sub GridFormat_modbus(ByVal Comtype As String, ByVal Addr As String, ByVal funct As String, ByVal index As String, ByVal nByte As String, ByVal data As String, ByVal crc As String, ByVal time As String)

        'In order to solve the Integer -> caracter problem with number of 3 caracter converted into hexadecimal
        'we add 0 if length =2
        If Addr.Length = 1 Then
            Addr = "0" + Addr
        End If
        If funct.Length = 1 Then
            funct = "0" + funct
        End If
        If index.Length = 1 Then
            index = "000" + index
        ElseIf index.Length = 2 Then
            index = "00" + index
        ElseIf index.Length = 3 Then
            index = "0" + index
        End If
        If nByte.Length = 1 Then
            nByte = "0" + nByte
        End If
        Try
            'Specially for funtion 01 because the number have only 1 caracter after to be convert into hexadecimal
            If funct = "01" Then
                If data.Length = 1 Then
                    data = "0" + data
                End If
            Else
                If data.Length = 1 Then
                    data = "0000000" + data
                ElseIf data.Length = 2 Then
                    data = "000000" + data
                ElseIf data.Length = 3 Then
                    data = "00000" + data
                ElseIf data.Length = 4 Then
                    data = "0000" + data
                ElseIf data.Length = 5 Then
                    data = "000" + data
                ElseIf data.Length = 6 Then
                    data = "00" + data
                ElseIf data.Length = 7 Then
                    data = "0" + data
                End If
            End If

        Catch ex As Exception

        End Try


        ' Data equal to crc is shown as a blank data column. For TX, data ending in the
        ' four-character crc is trimmed, so "00FF1A2B" with crc "1A2B" logs "00FF". Type matching
        ' is case-sensitive here, and any other type adds no row.
        If Comtype = "RX" Then
            If data = crc Then
                Form1.DataGridModbus.Rows.Insert(0, Comtype, Addr, funct, index, nByte, "", crc, time)
                Exit Sub
            Else
                Form1.DataGridModbus.Rows.Insert(0, Comtype, Addr, funct, index, nByte, data, crc, time)
                Exit Sub
            End If
        ElseIf Comtype = "TX" Then
            If data = crc Then
                Form1.DataGridModbus.Rows.Insert(0, Comtype, Addr, funct, index, nByte, "", crc, time)
                Exit Sub
            Else
                If Microsoft.VisualBasic.Right(data, 4) = crc Then
                    data = Mid(data, 1, data.Length - 4)
                    Form1.DataGridModbus.Rows.Insert(0, Comtype, Addr, funct, index, nByte, data, crc, time)
                    Exit Sub
                Else
                    Form1.DataGridModbus.Rows.Insert(0, Comtype, Addr, funct, index, nByte, data, crc, time)
                    Exit Sub
                End If
            End If
        End If
    End Sub

    Public Sub CANWriteLog(ByVal text As String)

        ' Both tests index text(0) and text(1), so text needs at least two characters. These
        ' frames go out without "t" or CRLF and add no grid row.
        If text(0) + text(1) = "S4" Or text(0) = "O" Then
            'If frame is only S4 or O, we don't want to increase the FIFO number
            Form1.CANPort.Write(text)
            Exit Sub
        ElseIf text(0) + text(1) = "00" Then
            'Frame of 2 frame length: Write + RD
            Form1.CANPort.Write("t" + text + vbCrLf)
            ' The two leading characters become the address and everything from the third
            ' character is the data. Like the five-character case, these frames are written before
            ' the port-open check below.
            GridFormat_CAN("TX", "00", "", "", Mid(text, 3), DateTime.Now)
            Exit Sub
        ElseIf text(0) + text(1) = "08" Then
            'Frame of 2 frame length: Write + RD
            Form1.CANPort.Write("t" + text + vbCrLf)
            GridFormat_CAN("TX", "08", "", "", Mid(text, 3), DateTime.Now)
            Exit Sub
        ElseIf text.Length = 5 Then
            'Frame of 2 frame length: Write + RD
            Form1.CANPort.Write("t" + text + vbCrLf)
            ' A five-character frame splits into a three-character identifier and two data
            ' characters, so "12345" logs address "123" and data "45".
            GridFormat_CAN("TX", Mid(text, 1, 3), "", "", Mid(text, 4), DateTime.Now)
            Exit Sub
        End If

        ' Other frames are sent only on an open port. For "6018401020AB0011223344", the fields are
        ' identifier "601", length "8", index "401020AB" and data "00112233". GridFormat_CAN then
        ' shows rw "40" and index "2010  AB", and MemoIndex becomes "1020AB".
        If Form1.CANPort.IsOpen Then            'if port is open
            If Form1.IsDifferentMessage Then
                Form1.CANPort.Write("t" + text + vbCrLf)
                GridFormat_CAN("TX", "", "", "", text, DateTime.Now)
            Else
                Form1.CANPort.Write("t" + text + vbCrLf)
                GridFormat_CAN("TX", Mid(text, 1, 3), Mid(text, 4, 1), Mid(text, 5, 8), Mid(text, 13, 8), DateTime.Now)
                Form1.MemoIndex = Mid(text, 7, 6)
            End If
        End If
    End Sub

    Public Sub ModbusReadLog(ByVal text As String)
        'Insert a line into the DataGrid
        Dim Addr As String = Mid(text, 1, 2)                                                      'Detect Address
        Dim Funct As String = Mid(text, 3, 2)

        If Funct = "05" Then
            ' The last four characters always fill the crc column. Function 05 shows a register at
            ' characters 5-8 and a value at 9-12, 10 shows a register and a quantity, and 06
            ' splits its value into two 2-character columns.
            Form1.DataGridModbus.Rows.Insert(0, "RX", Mid(text, 1, 2), Mid(text, 3, 2), Mid(text, 5, 4), "", Mid(text, 9, 4), Mid(text, text.Length - 3, 4), DateTime.Now)
        ElseIf Funct = "10" Then
            Form1.DataGridModbus.Rows.Insert(0, "RX", Mid(text, 1, 2), Mid(text, 3, 2), Mid(text, 5, 4), Mid(text, 9, 4), "", Mid(text, text.Length - 3, 4), DateTime.Now)
        ElseIf Funct = "06" Then
            Form1.DataGridModbus.Rows.Insert(0, "RX", Mid(text, 1, 2), Mid(text, 3, 2), Mid(text, 5, 4), Mid(text, 9, 2), Mid(text, 11, 2), Mid(text, text.Length - 3, 4), DateTime.Now)
        ElseIf Funct = "04" Then
            ' Byte count is at characters 5-6, and the data runs from character 7 for Length-10
            ' characters, skipping six leading and four crc characters. A 14-character reply gives
            ' data at characters 7-10.
            Form1.DataGridModbus.Rows.Insert(0, "RX", Mid(text, 1, 2), Mid(text, 3, 2), "", Mid(text, 5, 2), Mid(text, 7, text.Length - 10), Mid(text, text.Length - 3, 4), DateTime.Now)
        Else
            Form1.DataGridModbus.Rows.Insert(0, "RX", Mid(text, 1, 2), Mid(text, 3, 2), "", Mid(text, 5, 2), Mid(text, 7, text.Length - 10), Mid(text, text.Length - 3, 4), DateTime.Now)
        End If


    End Sub

    Public Sub ModbusWriteLog(ByVal text As Byte())
        'Insert a line into the DataGrid
        Dim temp As String = ""
        Dim txt As String = ""

        ' Hex returns uppercase digits without padding, so single digits get a leading zero. Bytes
        ' {1, 3, 0, 16} become "01030010", twice the frame length.
        For Each [char] In text
            temp = Hex([char])
            If temp.Length = 1 Then
                temp = "0" + temp
            End If
            txt = txt + temp
        Next [char]

        If txt.Length > 12 Then
            Dim ditd = Mid(txt, 1, 2)                                       'device id
            Dim Addr As String = Mid(txt, 3, 2)                             'function type
            Dim index As String = Mid(txt, 5, 4)                            'register address
            Dim nByte As String = Mid(txt, 9, 4)                            'val or register number
            Dim data = Mid(txt, 13, txt.Length - 12)                        'data
            Dim crc As String = Mid(txt, txt.Length - 3, 4)
        End If

        ' NRegisterModbus is set to the reply size in bytes: address, function, byte count and two
        ' CRC bytes make five, plus the data. Ten coils give 10\8 = 1 with remainder 2, so 1 + 6 =
        ' 7.
        If Mid(txt, 3, 2) = "01" Then       'read coil
            Form1.DataGridModbus.Rows.Insert(0, "TX", Mid(txt, 1, 2), Mid(txt, 3, 2), Mid(txt, 5, 4), "", Mid(txt, 9, 4), Mid(txt, txt.Length - 3, 4), DateTime.Now)
            Dim NCoils As Integer = Convert.ToInt32(Mid(txt, 9, 4), 16)
            Dim [rem] As Integer = NCoils Mod 8
            NCoils = NCoils \ 8
            If [rem] > 0 Then
                Form1.NRegisterModbus = NCoils + 6
            Else
                Form1.NRegisterModbus = NCoils + 5
            End If
        ElseIf Mid(txt, 3, 2) = "03" Then   'read holding register
            Form1.DataGridModbus.Rows.Insert(0, "TX", Mid(txt, 1, 2), Mid(txt, 3, 2), Mid(txt, 5, 4), Mid(txt, 9, 4), "", Mid(txt, txt.Length - 3, 4), DateTime.Now)
            ' Each register adds two reply bytes, so two registers give 2*2+5 = 9.
            Form1.NRegisterModbus = Convert.ToInt32(Mid(txt, 9, 4), 16) * 2 + 5
        ElseIf Mid(txt, 3, 2) = "04" Then   'read input register
            Form1.DataGridModbus.Rows.Insert(0, "TX", Mid(txt, 1, 2), Mid(txt, 3, 2), Mid(txt, 5, 4), Mid(txt, 9, 4), "", Mid(txt, txt.Length - 3, 4), DateTime.Now)
            Form1.NRegisterModbus = Convert.ToInt32(Mid(txt, 9, 4), 16) * 2 + 5
        ElseIf Mid(txt, 3, 2) = "05" Then   'write simple coil
            Form1.DataGridModbus.Rows.Insert(0, "TX", Mid(txt, 1, 2), Mid(txt, 3, 2), Mid(txt, 5, 4), "", Mid(txt, 9, 4), Mid(txt, txt.Length - 3, 4), DateTime.Now)
            ' Single writes expect an 8-byte echo reply.
            Form1.NRegisterModbus = 8
        ElseIf Mid(txt, 3, 2) = "06" Then   'write simple register
            Form1.DataGridModbus.Rows.Insert(0, "TX", Mid(txt, 1, 2), Mid(txt, 3, 2), Mid(txt, 5, 4), Mid(txt, 9, 2), Mid(txt, 11, 2), Mid(txt, txt.Length - 3, 4), DateTime.Now)
            Form1.NRegisterModbus = 8
        ElseIf Mid(txt, 3, 2) = "10" Then   'write multiple register
            ' Quantity and byte count "000102" carry four data characters and "000204" carry
            ' eight. Otherwise the byte count at characters 13-14 is doubled into hex characters,
            ' so 06 takes 12 characters from character 15.
            If (Mid(txt, 9, 6) = "000102") Then
                Form1.DataGridModbus.Rows.Insert(0, "TX", Mid(txt, 1, 2), Mid(txt, 3, 2), Mid(txt, 5, 4), Mid(txt, 9, 6), Mid(txt, 15, 4), Mid(txt, txt.Length - 3, 4), DateTime.Now)
                Form1.NRegisterModbus = 8
            ElseIf (Mid(txt, 9, 6) = "000204") Then
                Form1.DataGridModbus.Rows.Insert(0, "TX", Mid(txt, 1, 2), Mid(txt, 3, 2), Mid(txt, 5, 4), Mid(txt, 9, 6), Mid(txt, 15, 8), Mid(txt, txt.Length - 3, 4), DateTime.Now)
                Form1.NRegisterModbus = 8
            Else
                Dim N As Integer = Convert.ToInt64(Mid(txt, 13, 2), 16) * 2
                Form1.DataGridModbus.Rows.Insert(0, "TX", Mid(txt, 1, 2), Mid(txt, 3, 2), Mid(txt, 5, 4), Mid(txt, 9, 6), Mid(txt, 15, N), Mid(txt, txt.Length - 3, 4), DateTime.Now)
                Form1.NRegisterModbus = 8
            End If
        ElseIf Mid(txt, 3, 2) = "2B" Then   'Read device identification
            ' Device identification leaves NRegisterModbus at its previous value.
            Form1.DataGridModbus.Rows.Insert(0, "TX", Mid(txt, 1, 2), Mid(txt, 3, 2), Mid(txt, 5, 2), Mid(txt, 7, 4), "", Mid(txt, txt.Length - 3, 4), DateTime.Now)
        ElseIf Mid(txt, 3, 2) = "03" Then  'write multiple register
            Dim N As Integer = Convert.ToInt64(Mid(txt, 5, 2), 16) * 2
            Form1.DataGridModbus.Rows.Insert(0, "TX", Mid(txt, 1, 2), Mid(txt, 3, 2), Mid(txt, 5, 4), Mid(txt, 9, 4), Mid(txt, 13, N), Mid(txt, txt.Length - 3, 4), DateTime.Now)
            Form1.NRegisterModbus = Convert.ToInt32(Mid(txt, 9, 4), 16) * 2 + 5
        Else
            ' Other codes show data from character 15 and size the reply from characters 9-12 like
            ' a register read.
            Form1.DataGridModbus.Rows.Insert(0, "TX", Mid(txt, 1, 2), Mid(txt, 3, 2), Mid(txt, 5, 4), Mid(txt, 9, 6), Mid(txt, 15, txt.Length - 12), Mid(txt, txt.Length - 3, 4), DateTime.Now)
            Form1.NRegisterModbus = Convert.ToInt32(Mid(txt, 9, 4), 16) * 2 + 5
        End If

        'Modbus serial port write
        Try
            'enable write
            Form1.ModbusPort.DiscardOutBuffer()
            Form1.ModbusPort.DiscardInBuffer()
        Catch ex As Exception
            Exit Sub
        End Try
        ' This is reached only when both discards succeed. If either throws, as on a closed port,
        ' the row and NRegisterModbus are already set but nothing is sent.
        Form1.ModbusPort.Write(text, 0, text.Length)

    End Sub
End Module
