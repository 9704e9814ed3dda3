' Converts between the hex text exchanged with a drive over CAN or Modbus and the decimal text
' shown in the UI, and builds Modbus frames with their CRC. Form1.ConnCAN and Form1.ConnModbus
' choose which byte layout the decode and encode routines use. Numeric conversions go through the
' shared Data_Conv fields: the four byte fields Bytev0 to Bytev3 are loaded and a typed field is
' read back, or a typed field is set and its byte fields are formatted. For CAN, GrabIndexandValue
' fills Form1.ParamTable one reply at a time, and AssignIndexValue then decodes the stored entries
' (or those in Form1.ParamTableModbus) into controls and resets Form1.Nmemo, so a batch of the
' first must come before the second.
Imports System.Globalization
Imports PrileNo.DataManagement

Module DataConvert

    ''' <summary>
    ''' Last decoded Status word text, kept between AssignIndexValue calls so that an Error register
    ''' entry can test its alarm bit even when no status word is in the same batch; it stays empty
    ''' until the first status word arrives.
    ''' </summary>
    Public memoStatusWord As String = ""

    ''' <summary>
    ''' Turns a received line of hex character codes into text: each two-digit pair becomes one
    ''' character, pairs holding a line feed are skipped and the pair 07 is dropped, so "743730"
    ''' gives "t70". The result is returned as an Object holding a string.
    ''' </summary>
    Public Function MessageParse(message As String)

        Dim A As String = ""
        Dim Data As String = ""
        Dim i As Integer
        Dim datpart1 As String
        Dim datpart2 As String

        ' Comparing with Nothing treats an empty string the same way, so both skip decoding
        ' entirely.
        If (message <> Nothing) Then
            ' Inputs shorter than four characters are handed whole to hex2ascii, which then reads
            ' only the first two characters, e.g. "41" gives "A".
            If (message.Length < 4) Then
                Data = hex2ascii(message)
            Else

                ' Pairs are taken by position (characters 0-1, 2-3, ...); with an odd length the
                ' last character is never read.
                For i = 1 To message.Length - 1 Step 2
                    datpart1 = message(i - 1)
                    datpart2 = message(i)
                    ' A pair containing a line feed is dropped entirely rather than decoded.
                    If Not (datpart1 = vbLf Or datpart2 = vbLf) Then

                        A = message(i - 1)
                        A += message(i)

                        If (datpart1 = vbLf Or datpart2 = vbLf) Then
                            i = i + 1
                            A = message(i - 1)
                            A += message(i)
                        End If

                        ' The pair 07 is discarded and adds no character to the result.
                        If (A = "07") Then
                            A = ""
                        Else
                            Data += hex2ascii(A)
                            A = ""
                        End If

                    End If
                Next

            End If

        End If

        ' Only results of seven or more characters are rewritten: a leading "t" whose characters 4
        ' to 6 are "17F" becomes "7" plus characters 2 and 3 plus "17F", so "t7AB17FX" becomes
        ' "7AB17F"; the exact text "t70117F" gives "70117F", the same as the general rule.
        If Data.Length > 6 Then
            If Data = "t70117F" Then
                Data = "70117F"
            ElseIf ((Data(0) = "t") And (Data(4) = "1") And (Data(5) = "7") And (Data(6) = "F")) Then

                Dim idx1 As Char = Data(2)
                Dim idx2 As Char = Data(3)

                Data = "7" + idx1 + idx2 + "17F"
            End If
        End If

        ' Spaces are stripped last, so decoded space characters never reach the caller.
        Data = Replace(Data, " ", "")

        MessageParse = Data

    End Function

    'Convert Hex to ASCII
    '48 B1 --> H±
    Public Function hex2ascii(hextext As String) As String
        Dim asci As String = ""
        Dim hex_String As String
        Dim i As Long

        For i = 1 To Len(hextext) Step 3
            hex_String = Mid(hextext, i, 2)
            asci = asci & Chr(Val("&h" & hex_String))
        Next
        hex2ascii = asci
    End Function

    ''' <summary>
    ''' Decodes a hex value from the active bus into decimal text, with the width and signedness
    ''' chosen by the numeric code in type, which each Case compares as a number. obj and bitHL each
    ''' affect only one case. Returns Nothing when neither bus is connected, on the CAN value
    ''' "02000106", or when Modbus data is empty.
    ''' </summary>
    Public Function HexMessageToDecimal(data As String, type As String, Optional obj As String = "", Optional bitHL As String = "none")

        If Form1.ConnCAN Then
            If (data <> Nothing) Then
                ' This exact payload jumps to the end of the function without assigning a result.
                If (data = "02000106") Then GoTo skip
                ' Only 8-character CAN values are decoded, and any other length yields "0". The
                ' first hex pair goes to Bytev0 and the last to Bytev3, the same order
                ' DecimalToHexMessage writes them in for CAN.
                If (data.Length = 8) Then
                    Select Case type
                        ' Each case loads the four byte fields and reads back the Data_Conv field
                        ' for its type code; the number is assigned to the String data, so the
                        ' result is culture-formatted text.
                        Case 0
                            Data_Conv.Bytev0 = "&H" & data(0) & data(1)
                            Data_Conv.Bytev1 = "&H" & data(2) & data(3)
                            Data_Conv.Bytev2 = "&H" & data(4) & data(5)
                            Data_Conv.Bytev3 = "&H" & data(6) & data(7)

                            data = Data_Conv.SBytev0
                        Case 1
                            Data_Conv.Bytev0 = "&H" & data(0) & data(1)
                            Data_Conv.Bytev1 = "&H" & data(2) & data(3)
                            Data_Conv.Bytev2 = "&H" & data(4) & data(5)
                            Data_Conv.Bytev3 = "&H" & data(6) & data(7)

                            data = Data_Conv.Bytev0
                        Case 2
                            Data_Conv.Bytev0 = "&H" & data(0) & data(1)
                            Data_Conv.Bytev1 = "&H" & data(2) & data(3)
                            Data_Conv.Bytev2 = "&H" & data(4) & data(5)
                            Data_Conv.Bytev3 = "&H" & data(6) & data(7)

                            data = Data_Conv.Shortv

                        Case 3

                            ' For the object whose control is DigitalInputBytes, the halves are
                            ' swapped: pairs 2 and 3 fill Bytev0 and Bytev1, pairs 0 and 1 fill
                            ' Bytev2 and Bytev3, and the 32-bit unsigned field is read instead of
                            ' the 16-bit one.
                            If (obj = "DigitalInputBytes") Then
                                Data_Conv.Bytev2 = "&H" & data(0) & data(1)
                                Data_Conv.Bytev3 = "&H" & data(2) & data(3)
                                Data_Conv.Bytev0 = "&H" & data(4) & data(5)
                                Data_Conv.Bytev1 = "&H" & data(6) & data(7)
                                data = Data_Conv.UIntv
                            Else
                                Data_Conv.Bytev0 = "&H" & data(0) & data(1)
                                Data_Conv.Bytev1 = "&H" & data(2) & data(3)
                                Data_Conv.Bytev2 = "&H" & data(4) & data(5)
                                Data_Conv.Bytev3 = "&H" & data(6) & data(7)
                                data = Data_Conv.UShortv
                            End If

                        Case 4
                            Data_Conv.Bytev0 = "&H" & data(0) & data(1)
                            Data_Conv.Bytev1 = "&H" & data(2) & data(3)
                            Data_Conv.Bytev2 = "&H" & data(4) & data(5)
                            Data_Conv.Bytev3 = "&H" & data(6) & data(7)

                            data = Data_Conv.Intv

                        Case 5
                            Data_Conv.Bytev0 = "&H" & data(0) & data(1)
                            Data_Conv.Bytev1 = "&H" & data(2) & data(3)
                            Data_Conv.Bytev2 = "&H" & data(4) & data(5)
                            Data_Conv.Bytev3 = "&H" & data(6) & data(7)

                            data = Data_Conv.UIntv
                        Case 6

                            Try
                                ' This pattern is returned as the literal text NaN instead of
                                ' being decoded.
                                If data = "0000C07F" Then
                                    data = "NaN"
                                Else
                                    Data_Conv.Bytev0 = "&H" & data(0) & data(1)
                                    Data_Conv.Bytev1 = "&H" & data(2) & data(3)
                                    Data_Conv.Bytev2 = "&H" & data(4) & data(5)
                                    Data_Conv.Bytev3 = "&H" & data(6) & data(7)

                                    data = Data_Conv.Floatv
                                End If

                            Catch ex As Exception
                                ' When the text is not valid hex, it is tried as a number through
                                ' Floatv instead; if that also fails, data is returned unchanged.
                                Try
                                    Data_Conv.Floatv = data
                                    data = Data_Conv.Floatv
                                Catch ex1 As Exception
                                End Try

                            End Try

                    End Select

                Else

                    ' Assigning 0 to the String makes the result "0".
                    data = 0
                End If
            End If

            Dim decSep As String
            decSep = CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator
            ' Every dot or comma becomes the current culture's decimal separator, e.g. "12.5"
            ' turns into "12,5" under a culture that uses a comma, so later culture-aware parsing
            ' reads it as a decimal.
            data = data.Replace(".", decSep).Replace(",", decSep)
            Return data


        ElseIf Form1.ConnModbus Then
            ' Only index(0) carries the result, and because it is a String each numeric conversion
            ' below is stored as text.
            Dim index As String()
            ReDim index(3)
            Dim valueIndex As Double = 0
            Dim Byte1 As Int32()
            ReDim Byte1(10)
            Dim i As Integer = 0
            Data_Conv.UShortv = 0

            If Not (data Is Nothing) Then
                ReDim Byte1(data.Length / 2 - 1)
                If (data.Length > 1) Then
                    For sl As Integer = 0 To (data.Length - 2) / 2
                        Byte1(sl) = (Convert.ToInt64(CStr(data(i)) + CStr(data(i + 1)), 16))
                        i += 2
                    Next
                End If

                ' Empty data skips this block, and the function returns Nothing.
                If data <> "" Then
                    Select Case type

                        ' ## cambiato 0

                        Case 0
                            ' Type 0 reads one signed byte from the first 16-bit register: bitHL
                            ' "H" takes its first pair, while "L" or any other value takes its
                            ' second. Convert.ToSByte treats the pair as two's complement, so
                            ' "00FF" gives -1 and "7F00" with "H" gives 127.
                            If data.Length >= 4 Then ' cambiato
                                data = Mid(data, 1, 4)

                                If bitHL = "L" Then
                                    data = Mid(data, 3, 2)
                                    index(0) = Convert.ToSByte(data, 16)
                                ElseIf bitHL = "H" Then
                                    data = Mid(data, 1, 2)
                                    index(0) = Convert.ToSByte(data, 16)
                                Else
                                    data = Mid(data, 3, 2)
                                    index(0) = Convert.ToSByte(data, 16)
                                End If


                            Else
                                ' Values of one to three characters use their first two
                                ' characters.
                                data = Mid(data, 1, 2)
                                index(0) = Convert.ToSByte(data, 16)
                            End If

                        Case 1

                            ' Type 1 is an unsigned byte: text longer than four characters uses
                            ' its first pair, three or four characters use characters 3 and 4, and
                            ' shorter text is used whole. The "&H" prefix lets CByte read it as
                            ' hexadecimal, e.g. "00C8" gives 200.
                            If data.Length > 4 Then
                                data = Mid(data, 1, 2)
                                index(0) = (CByte(Format("&H" & data, "")))
                            Else
                                If data.Length > 2 Then data = Mid(data, 3, 2)
                                index(0) = (CByte(Format("&H" & data, "")))
                            End If
                        Case 2								'	16 bit-decimal	63 10
                            ' Longer values swap their 16-bit words before parsing, so "12345678"
                            ' becomes "56781234" and the second register is treated as the high
                            ' word.
                            If data.Length > 4 Then
                                data = Mid(data, 5) + Mid(data, 1, 4)
                                index(0) = Val(Format("&H" & data, ""))
                            Else
                                index(0) = Val(Format("&H" & data, ""))
                            End If
                        ' Type 3 applies the same word swap as type 2, but reads the text as an
                        ' unsigned 16-bit number.
                        Case 3								'16 bit - unsigned int			10 63
                            If data.Length > 4 Then
                                data = Mid(data, 5) + Mid(data, 1, 4)
                                index(0) = (CUShort(Format("&H" & data, "")))
                            Else
                                index(0) = (CUShort(Format("&H" & data, "")))
                            End If
                        Case 4								'32 bit - int					02 63 01 10
                            ' Type 4 maps the first register to Bytev1/Bytev0 and the second to
                            ' Bytev3/Bytev2, high byte first in each: "12345678" sets Bytev1=12,
                            ' Bytev0=34, Bytev3=56 and Bytev2=78 (hex). This is exactly the layout
                            ' DecimalToHexMessage produces for Modbus.
                            If data.Length > 4 Then

                                Data_Conv.Bytev1 = "&H" & data(0) & data(1)
                                Data_Conv.Bytev0 = "&H" & data(2) & data(3)
                                Data_Conv.Bytev3 = "&H" & data(4) & data(5)
                                Data_Conv.Bytev2 = "&H" & data(6) & data(7)

                                valueIndex = Data_Conv.Intv

                                index(0) = valueIndex
                            Else
                                ' Four characters or fewer are read as a hexadecimal number, with
                                ' a leading zero added to the text.
                                index(0) = (CLng(Format("&H0" & data, "")))
                            End If

                        Case 5
                            If data.Length > 4 Then
                                ' Type 5 swaps the words as types 2 and 3 do, then reads the
                                ' result as an unsigned 64-bit number.
                                data = Mid(data, 5) + Mid(data, 1, 4)
                                index(0) = (CULng(Format("&H0" & data, "")))
                            Else
                                index(0) = (CULng(Format("&H0" & data, "")))
                            End If
                        ' The float uses the same register and byte layout as type 4, and is read
                        ' back through Floatv as text in the current culture.
                        Case 6								'32 bit - float
                            Try
                                Data_Conv.Bytev1 = "&H" & data(0) & data(1)
                                Data_Conv.Bytev0 = "&H" & data(2) & data(3)
                                Data_Conv.Bytev3 = "&H" & data(4) & data(5)
                                Data_Conv.Bytev2 = "&H" & data(6) & data(7)

                                index(0) = Convert.ToString(Data_Conv.Floatv)
                            Catch
                            End Try
                    End Select

                    ' The raw pattern 7FC00000, which types 4 and 6 leave in data unchanged, or
                    ' the formatted text matched here, is reported as "NaN".
                    If (data = "7FC00000") Or (index(0) = "Non un numero reale") Then
                        index(0) = "NaN"
                    ElseIf (data = "7FC00000") Or (index(1) = "Non un numero reale") Then
                        index(1) = "NaN"
                    End If

                    Dim decSep As String
                    decSep = CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator

                    ' Applies the same separator normalisation as the CAN branch.
                    index(0) = index(0).Replace(".", decSep).Replace(",", decSep)

                    Return index(0)
                End If
            End If
        End If
skip:
    End Function

    ''' <summary>
    ''' Encodes decimal text into the hex string for the active bus, using the numeric type code to
    ''' pick the width and the accepted range. data is ByRef: it is rewritten with the culture
    ''' separator and, for Modbus, replaced by the hex result or by "" on error, so the caller's
    ''' variable changes too. Empty input returns Nothing.
    ''' </summary>
    Public Function DecimalToHexMessage(ByRef data As String, type As String, Optional Write As Boolean = False)
        Dim unhex As String
        ' Intv is reset before each conversion; the narrower cases below assign a single Data_Conv
        ' field yet format all four byte fields.
        Data_Conv.Intv = 0

        ' Check if data is not empty and replace decimal separator (. or ,) with the right one
        ' in the user locale
        If data <> "" Then
            Dim decSep As String = CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator
            ' Normalising both "." and "," to the culture separator lets the Convert and CType
            ' calls below parse either form, so "2,5" and "2.5" both give 2.5.
            data = data.Replace(".", decSep).Replace(",", decSep)
        Else
            Exit Function
        End If

        If Form1.ConnCAN Then
            Dim bytev1 = ""
            Dim bytev2 = ""
            Dim bytev3 = ""
            Dim bytev4 = ""

            Try
                Select Case type

                    ' CAN output lists the bytes as Bytev0, Bytev1, Bytev2, Bytev3, because the
                    ' locals bytev2, bytev1, bytev4 and bytev3 hold them in that order. This is
                    ' the order HexMessageToDecimal reads back, and the 8-bit types pad the last
                    ' four digits with "0000".
                    Case 0 '"INT8"
                        Data_Conv.SBytev0 = Convert.ToSByte(data)
                        bytev1 = String.Format("{0:X2}", Data_Conv.Bytev1)
                        bytev2 = String.Format("{0:X2}", Data_Conv.Bytev0)
                        bytev3 = String.Format("{0:X2}", Data_Conv.Bytev3)
                        bytev4 = String.Format("{0:X2}", Data_Conv.Bytev2)
                        unhex = bytev2 & bytev1 & "0000"
                    Case 1 ' "UINT8"
                        Data_Conv.Bytev0 = Convert.ToByte(data)
                        bytev1 = String.Format("{0:X2}", Data_Conv.Bytev1)
                        bytev2 = String.Format("{0:X2}", Data_Conv.Bytev0)
                        bytev3 = String.Format("{0:X2}", Data_Conv.Bytev3)
                        bytev4 = String.Format("{0:X2}", Data_Conv.Bytev2)
                        unhex = bytev2 & bytev1 & "0000"
                    Case 2 ' "INT16"
                        Data_Conv.Shortv = Convert.ToInt16(data)
                        bytev1 = String.Format("{0:X2}", Data_Conv.Bytev1)
                        bytev2 = String.Format("{0:X2}", Data_Conv.Bytev0)
                        bytev3 = String.Format("{0:X2}", Data_Conv.Bytev3)
                        bytev4 = String.Format("{0:X2}", Data_Conv.Bytev2)
                        unhex = bytev2 & bytev1 & bytev4 & bytev3

                    Case 3 'UINT16		'	16 bit - unsigned int			10 63
                        ' Clearing data after the warning makes Convert.ToUInt16 throw, so the
                        ' Catch shows a second message and unhex is returned without a value.
                        If data(0) = "-" Then
                            MsgBox("Error message: " + vbCr + vbLf + "The parameter accepts only positive values.", MsgBoxStyle.Exclamation, "")
                            data = ""
                        End If
                        Data_Conv.UShortv = Convert.ToUInt16(data)
                        bytev1 = String.Format("{0:X2}", Data_Conv.Bytev1)
                        bytev2 = String.Format("{0:X2}", Data_Conv.Bytev0)
                        bytev3 = String.Format("{0:X2}", Data_Conv.Bytev3)
                        bytev4 = String.Format("{0:X2}", Data_Conv.Bytev2)
                        unhex = bytev2 & bytev1 & bytev4 & bytev3
                    Case 4 ' "INT32"	'32 bit - int			62 63 02 01
                        ' Convert.ToInt32 rejects fractional or out-of-range text with an
                        ' exception (caught below) before CInt, which would otherwise round, fills
                        ' Intv; its string result is then overwritten.
                        unhex = CStr(Convert.ToInt32(data))
                        Data_Conv.Intv = CInt(data)
                        bytev1 = String.Format("{0:X2}", Data_Conv.Bytev1)
                        bytev2 = String.Format("{0:X2}", Data_Conv.Bytev0)
                        bytev3 = String.Format("{0:X2}", Data_Conv.Bytev3)
                        bytev4 = String.Format("{0:X2}", Data_Conv.Bytev2)
                        unhex = bytev2 & bytev1 & bytev4 & bytev3
                    Case 5 'UINT32'
                        If data(0) = "-" Then
                            MsgBox("Error message: " + vbCr + vbLf + "The parameter accepts only positive values.", MsgBoxStyle.Exclamation, "")
                            data = ""
                        End If
                        Data_Conv.UIntv = Convert.ToUInt32(data)
                        bytev1 = String.Format("{0:X2}", Data_Conv.Bytev1)
                        bytev2 = String.Format("{0:X2}", Data_Conv.Bytev0)
                        bytev3 = String.Format("{0:X2}", Data_Conv.Bytev3)
                        bytev4 = String.Format("{0:X2}", Data_Conv.Bytev2)
                        unhex = bytev2 & bytev1 & bytev4 & bytev3
                    Case 6 ' "FLOAT" '32 bit - float	10 64
                        ' The text is parsed as a Double with the current culture and then
                        ' narrowed to Single, so digits beyond single precision are lost.
                        Data_Conv.Floatv = CType(Convert.ToDouble(data), Single)
                        bytev1 = String.Format("{0:X2}", Data_Conv.Bytev1)
                        bytev2 = String.Format("{0:X2}", Data_Conv.Bytev0)
                        bytev3 = String.Format("{0:X2}", Data_Conv.Bytev3)
                        bytev4 = String.Format("{0:X2}", Data_Conv.Bytev2)
                        unhex = bytev2 & bytev1 & bytev4 & bytev3
                End Select

            Catch s As Exception
                MsgBox("Error message: " + vbCr + vbLf + s.Message, MsgBoxStyle.Exclamation, "")
            End Try
            ' Returns Nothing if the conversion threw before unhex was set, or if the type code
            ' has no case.
            Return unhex

        ElseIf Form1.ConnModbus Then
            ' For Modbus, "nan" in any letter case, a lone separator or a lone minus sign are all
            ' encoded as zero.
            If (data = "") Then data = 0
            If (data.ToLower = "nan") Then data = 0
            If (data = ".") Or (data = ",") Or (data = "-") Then data = 0
            Try
                Dim bytev1, bytev2, bytev3, bytev4 As String
                Select Case (type)
                    ' Types 0 and 4 both encode an INT32 as Bytev1 Bytev0 Bytev3 Bytev2 (high byte
                    ' first in each register, with the Bytev0/Bytev1 register first), the reverse
                    ' of HexMessageToDecimal type 4. CInt rounds half to even, so "2.5" becomes 2.
                    Case 0
                        Data_Conv.Intv = CInt(data)                                       'INT32
                        bytev4 = String.Format("{0:X2}", Data_Conv.Bytev3)
                        bytev3 = String.Format("{0:X2}", Data_Conv.Bytev2)
                        bytev2 = String.Format("{0:X2}", Data_Conv.Bytev1)
                        bytev1 = String.Format("{0:X2}", Data_Conv.Bytev0)
                        ' With Write set, types 0 to 3 return only the first register's four
                        ' digits; otherwise all eight are returned.
                        If Write Then
                            data = bytev2 & bytev1
                        Else
                            data = bytev2 & bytev1 & bytev4 & bytev3
                        End If
                    Case 1
                        ' The sign is checked with CDbl first, so a negative entry shows a warning
                        ' and returns "" instead of raising an overflow.
                        If (CDbl(data) >= 0) Then
                            Data_Conv.UIntv = CUInt(data)                                       'UINT32
                            bytev4 = String.Format("{0:X2}", Data_Conv.Bytev3)
                            bytev3 = String.Format("{0:X2}", Data_Conv.Bytev2)
                            bytev2 = String.Format("{0:X2}", Data_Conv.Bytev1)
                            bytev1 = String.Format("{0:X2}", Data_Conv.Bytev0)
                            If Write Then
                                data = bytev2 & bytev1
                            Else
                                data = bytev2 & bytev1 & bytev4 & bytev3
                            End If
                        Else
                            MsgBox("Error message: " + vbCr + vbLf + "The parameter accepts only positive values.", MsgBoxStyle.Exclamation, "")
                            data = ""
                        End If
                    Case 2
                        ' The bounds are exclusive, so -32767 and 32767 themselves fall outside;
                        ' like any other out-of-range value, they encode as eight zeros regardless
                        ' of Write.
                        If (CDbl(data) < 32767 And CDbl(data) > -32767) Then
                            Data_Conv.Shortv = CShort(data)                                       'INT16
                            bytev4 = String.Format("{0:X2}", Data_Conv.Bytev3)
                            bytev3 = String.Format("{0:X2}", Data_Conv.Bytev2)
                            bytev2 = String.Format("{0:X2}", Data_Conv.Bytev1)
                            bytev1 = String.Format("{0:X2}", Data_Conv.Bytev0)
                            If Write Then
                                data = bytev2 & bytev1
                            Else
                                data = bytev2 & bytev1 & bytev4 & bytev3
                            End If
                        Else
                            data = "0000" + "0000"
                        End If

                    Case 3
                        ' Accepts 0 to 65535; anything outside that range, including values that
                        ' are too large, gets the positive-values warning and an empty result.
                        If (CDbl(data) >= 0 And CDbl(data) < 65536) Then
                            Data_Conv.UShortv = CUShort(data)                                       'UINT16							b 0 - 65535
                            bytev4 = String.Format("{0:X2}", Data_Conv.Bytev3)
                            bytev3 = String.Format("{0:X2}", Data_Conv.Bytev2)
                            bytev2 = String.Format("{0:X2}", Data_Conv.Bytev1)
                            bytev1 = String.Format("{0:X2}", Data_Conv.Bytev0)
                            If Write Then
                                data = bytev2 & bytev1
                            Else
                                data = bytev2 & bytev1 & bytev4 & bytev3
                            End If
                        Else
                            MsgBox("Error message: " + vbCr + vbLf + "The parameter accepts only positive values.", MsgBoxStyle.Exclamation, "")
                            data = ""
                        End If
                    Case 4
                        Data_Conv.Intv = CInt(data)														'INT32
                        bytev4 = String.Format("{0:X2}", Data_Conv.Bytev3)
                        bytev3 = String.Format("{0:X2}", Data_Conv.Bytev2)
                        bytev2 = String.Format("{0:X2}", Data_Conv.Bytev1)
                        bytev1 = String.Format("{0:X2}", Data_Conv.Bytev0)
                        data = bytev2 & bytev1 & bytev4 & bytev3
                    Case 5
                        ' The upper bound is exclusive, so only 0 up to 4294967294 is encoded;
                        ' other values get the warning and "".
                        If (CDbl(data) >= 0 And CDbl(data) < 4294967295) Then					'UINT32
                            Data_Conv.UIntv = CUInt(data)											'high byte first
                            bytev4 = String.Format("{0:X2}", Data_Conv.Bytev3)
                            bytev3 = String.Format("{0:X2}", Data_Conv.Bytev2)
                            bytev2 = String.Format("{0:X2}", Data_Conv.Bytev1)
                            bytev1 = String.Format("{0:X2}", Data_Conv.Bytev0)
                            data = bytev2 & bytev1 & bytev4 & bytev3
                        Else
                            MsgBox("Error message: " + vbCr + vbLf + "The parameter accepts only positive values.", MsgBoxStyle.Exclamation, "")
                            data = ""
                        End If
                    ' Types 6 and 7 are handled identically: the Single is parsed with the current
                    ' culture and written in the same register order as the integers.
                    Case 6
                        Data_Conv.Floatv = CType(data, Single)											' high byte first
                        bytev4 = String.Format("{0:X2}", Data_Conv.Bytev3)
                        bytev3 = String.Format("{0:X2}", Data_Conv.Bytev2)
                        bytev2 = String.Format("{0:X2}", Data_Conv.Bytev1)
                        bytev1 = String.Format("{0:X2}", Data_Conv.Bytev0)
                        data = bytev2 & bytev1 & bytev4 & bytev3
                    Case 7
                        Data_Conv.Floatv = CType(data, Single)
                        bytev4 = String.Format("{0:X2}", Data_Conv.Bytev3)
                        bytev3 = String.Format("{0:X2}", Data_Conv.Bytev2)
                        bytev2 = String.Format("{0:X2}", Data_Conv.Bytev1)
                        bytev1 = String.Format("{0:X2}", Data_Conv.Bytev0)
                        data = bytev2 & bytev1 & bytev4 & bytev3
                End Select
            Catch s As Exception
                MsgBox("Error message: " + vbCr + vbLf + s.Message, MsgBoxStyle.Exclamation, "")
                data = ""
            End Try


            Return data
        End If

    End Function

    ''' <summary>
    ''' Stores one reply in Form1.ParamTable at row Form1.Nmemo and advances Nmemo. The key is
    ''' rebuilt from characters 2 to 7 of index with the two pairs in characters 2 to 5 swapped, so
    ''' "00341202" becomes "123402". This matches the four-digit index plus two-digit subindex that
    ''' AssignIndexValue builds with {0:X4}{1:X2}.
    ''' </summary>
    Public Sub GrabIndexandValue(value As String, index As String)

        index = index(4) & index(5) & index(2) & index(3) & index(6) & index(7)

        ' When the row is past the end of the table, the entry is lost and Nmemo restarts at 0, so
        ' the next reply goes to the first row.
        Try
            Form1.ParamTable(Form1.Nmemo, 0) = index
            Form1.ParamTable(Form1.Nmemo, 1) = value
            Form1.Nmemo += 1
        Catch k As Exception
            Form1.Nmemo = 0
        End Try

    End Sub

    ''' <summary>
    ''' Applies the stored replies to the UI: each entry is matched to its object in CAN_OBJECTS,
    ''' decoded with that object's type and passed to SettoControl, and entries for a fixed set of
    ''' names are also copied into ControlPanel text boxes. Nmemo is reset at the end, so the next
    ''' batch of GrabIndexandValue calls starts again at row 0.
    ''' </summary>
    Public Sub AssignIndexValue()
        If Form1.ConnCAN Then
            ' For CAN, rows 0 to CAN_OBJECTS.Length - 1 are each compared with every object's
            ' formatted index/subindex key. The inner loop never exits early, so all objects
            ' sharing a key are updated; CO.control is passed as obj, which is how the
            ' DigitalInputBytes layout gets selected.
            For j = 0 To CAN_OBJECTS.Length - 1
                For Each CO In CAN_OBJECTS

                    If (String.Format("{0:X4}{1:X2}", CO.index, CO.subindex) = Form1.ParamTable(j, 0)) Then
                        Dim Value As String = HexMessageToDecimal(Form1.ParamTable(j, 1), CO.type, CO.control)
                        SettoControl(CO.name, CO.mode, Value, CO.register)

                        ' Names must match these strings exactly to be mirrored into ControlPanel,
                        ' in addition to the SettoControl call.
                        Select Case CO.name
                            Case "V ref setpoint"
                                ControlPanel.TargetVoltage.Text = Value
                            Case "Torque actual value"
                                ControlPanel.TorqueActualValue.Text = Value
                            Case "DC link circuit voltage"
                                ControlPanel.DClink_copy.Text = Value
                            Case "Position actual value"
                                ControlPanel.PositionActualValue.Text = Value
                            Case "Velocity actual value"
                                ControlPanel.SpeedActualValue.Text = Value
                            Case "Rms Current"
                                ControlPanel.CurrentRMS_copy.Text = Value
                            Case "Control word"
                                ControlPanel.Controlword_copy.Text = Value
                            Case "Target velocity"
                                ControlPanel.TargetSpeed.Text = Value
                            Case "Target position"
                                ControlPanel.TargetPosition.Text = Value
                            Case "Target torque"
                                ControlPanel.TargetTorque.Text = Value
                        End Select
                    End If
                Next
            Next
        ElseIf Form1.ConnModbus Then
            Dim OnAlarm As Boolean = False
            Dim Value As String
            ' For Modbus, the table is scanned for each object from row 1 up to CAN_OBJECTS.Length
            ' + 1, matching on the control name, and only the first matching row is used (Exit For
            ' below).
            For Each CO In CAN_OBJECTS
                For i = 1 To CAN_OBJECTS.Length + 1
                    If (CO.control = Form1.ParamTableModbus(i, 0)) Then
                        Value = HexMessageToDecimal(Form1.ParamTableModbus(i, 1), CO.type, CO.control, CO.bithl)
                        ' A Nothing result, for example from empty register data, is shown as 0.
                        If Value Is Nothing Then Value = 0
                        SettoControl(CO.name, CO.mode, Value, CO.register)

                        Select Case CO.name
                            Case "V ref setpoint"
                                ControlPanel.TargetVoltage.Text = Value
                                Exit Select
                            Case "Torque actual value"
                                ControlPanel.TorqueActualValue.Text = Value
                                Exit Select
                            Case "DC link circuit voltage"
                                ControlPanel.DClink_copy.Text = Value
                                Exit Select
                            Case "Position actual value"
                                ControlPanel.PositionActualValue.Text = Value
                                Exit Select
                            Case "Velocity actual value"
                                ControlPanel.SpeedActualValue.Text = Value
                                Exit Select
                            Case "Rms Current"
                                ControlPanel.CurrentRMS_copy.Text = Value
                                Exit Select
                            Case "Control word"
                                ControlPanel.Controlword_copy.Text = Value
                                Exit Select
                            Case "Target velocity"
                                ControlPanel.TargetSpeed.Text = Value
                                Exit Select
                            Case "Target position"
                                ControlPanel.TargetPosition.Text = Value
                                Exit Select
                            Case "Target torque"
                                ControlPanel.TargetTorque.Text = Value
                                Exit Select

                            ' Bit 3 of the status word decides between alarm and OK: the text is
                            ' converted to a number for And, so "8" or "24" raises the alarm and
                            ' "4" shows OK. The empty check avoids converting "".
                            Case "Status word"
                                memoStatusWord = Value

                                If (memoStatusWord = "") Then Exit Select

                                If (memoStatusWord And (1 << 3)) = (1 << 3) Then

                                    Form1.StatusPicBoxV.Visible = False
                                    Form1.StatusPicBoxX.Visible = True
                                    Form1.ErrorStatus.BorderStyle = BorderStyle.None

                                    ' OnAlarm lasts only for this call, so Error code 1 updates
                                    ' errValue only when its object comes after Status word in
                                    ' CAN_OBJECTS.
                                    OnAlarm = True

                                    ' Without a stored error value, the indicator switches to the
                                    ' alarm picture but the error text is left as it was.
                                    If errValue = "" Then Exit Select
                                    Form1.ErrorStatus.TextIn(ErrorTranslate(errValue, "state"))
                                    Form1.ErrorStatus.AreaLimitFormat()

                                Else

                                    Form1.StatusPicBoxV.Visible = True
                                    Form1.StatusPicBoxX.Visible = False
                                    Form1.ErrorStatus.Label.Text = "OK!"
                                    Form1.ErrorStatus.AreaLimitFormat()

                                End If

                            Case "Error register"
                                ' Error register tests memoStatusWord, which may come from this
                                ' call or an earlier one depending on the order of CAN_OBJECTS. A
                                ' nonzero register value replaces errValue, while zero keeps the
                                ' previous one.
                                If (memoStatusWord = "") Then Exit Select
                                If (memoStatusWord And (1 << 3)) = (1 << 3) Then
                                    If Value <> "0" Then errValue = Value

                                    Form1.StatusPicBoxV.Visible = False
                                    Form1.StatusPicBoxX.Visible = True
                                    Form1.ErrorStatus.BorderStyle = BorderStyle.None
                                    If errValue = "" Then Exit Select
                                    Form1.ErrorStatus.TextIn(ErrorTranslate(errValue, "state"))
                                    Form1.ErrorStatus.AreaLimitFormat()

                                Else

                                    Form1.StatusPicBoxV.Visible = True
                                    Form1.StatusPicBoxX.Visible = False
                                    Form1.ErrorStatus.Label.Text = "OK!"
                                    Form1.ErrorStatus.AreaLimitFormat()

                                End If


                            Case "Error code 1"
                                If (OnAlarm) Then errValue = Value
                        End Select
                        Exit For
                    End If
                Next
            Next
        End If
        ' Runs for either bus, so the next GrabIndexandValue overwrites the table from row 0; rows
        ' beyond the new batch are not cleared.
        Form1.Nmemo = 0
    End Sub

    ''' <summary>
    ''' Turns a hex string into the bytes of a Modbus frame and appends the two CRC bytes from
    ''' CountingCRC in the order of its four digits. An odd-length string shorter than 670
    ''' characters makes the pair loop index past the end, and the function returns Nothing; an
    ''' empty string yields just FF FF.
    ''' </summary>
    Public Function ModbusWriteCRCalc(Data As String)
        Dim str As String = ""
        Dim crcbytes As Byte()
        Dim crc1 As Byte = 0
        Dim crc2 As Byte = 0
        ReDim crcbytes(Data.Length / 2 - 1)
        Dim slit(Data.Length / 2 - 1) As String
        Dim g = 0
        For i = 0 To Data.Length - 1 Step 2
            Try
                slit(g) = Data(i) & Data(i + 1)
                If (Data.Length >= 670) Then
                    Exit For
                End If

            Catch ex As Exception
                Return Nothing
            End Try
            g += 1
        Next

        For ins = 0 To slit.Length - 1
            crcbytes(ins) = Convert.ToByte(slit(ins), 16)
        Next
        str = CountingCRC(slit)
        crc1 = Convert.ToByte((str(0) & str(1)), 16)
        crc2 = Convert.ToByte((str(2) & str(3)), 16)
        ' ReDim Preserve with upper bound Length + 1 grows the array by exactly two, the slots the
        ' CRC bytes then fill.
        ReDim Preserve crcbytes(crcbytes.Length + 1)
        crcbytes(crcbytes.Length - 2) = crc1
        crcbytes(crcbytes.Length - 1) = crc2

        Return crcbytes
    End Function

    ''' <summary>
    ''' Computes the Modbus RTU CRC-16 of hex byte strings: the register starts at FFFF, and each
    ''' byte is XORed into its low half, followed by eight right shifts that apply the reflected
    ''' polynomial A001 whenever a 1 bit falls out. CRCHi holds the register's low byte and CRCLo
    ''' its high byte, so the four returned digits are in transmission order, low byte first. For 01
    ''' 03 00 00 00 01 the result is "840A".
    ''' </summary>
    Public Function CountingCRC(data As String()) As String

        Dim CRCHi As Byte = &HFF
        Dim CRCLo As Byte = &HFF
        Dim CRCPolynomial As Byte = &H1
        Dim CRCPolynomialmask As Byte = &HA0
        Dim CRCHiorig As Byte
        Dim Data1 As Byte
        Dim i As Integer
        Dim j As Integer

        For i = 0 To data.Length - 1
            Try
                ' Each entry is parsed as hexadecimal, e.g. "C8" gives 200.
                Data1 = Convert.ToInt16(data(i), 16)
            Catch ex As Exception
                If data(7) = "255" Then Data1 = 255
            End Try


            ' Only the low byte of the register takes in the data byte.
            CRCHi = CRCHi Xor Data1

            For j = 0 To 7

                ' The two halves shift as one 16-bit value: the bit leaving the bottom of CRCLo
                ' enters the top of CRCHi, and the bit leaving CRCHi decides whether A001 is
                ' applied (A0 into CRCLo, 01 into CRCHi).
                CRCHiorig = CRCLo
                Dim CRCHiprev As Byte = CRCHi
                CRCLo = CRCLo \ 2
                CRCHi = CRCHi \ 2

                If (CRCHiorig And &H1) = &H1 Then CRCHi = CRCHi Or &H80

                If (CRCHiprev And &H1) = &H1 Then
                    CRCLo = CRCLo Xor CRCPolynomialmask
                    CRCHi = CRCHi Xor CRCPolynomial
                End If

            Next
        Next

        Dim CRC(1) As Byte
        CRC(0) = CRCHi
        CRC(1) = CRCLo

        ' Hex drops leading zeros, so a byte below 16 gives one digit, and the length-3 branch
        ' restores it: CRC(0)=0A with CRC(1)=5B gives "A5B" and then "0A5B", while 5B with 0A
        ' gives "5BA" and then "5B0A".
        Dim str As String = Hex(CRC(0)) + Hex(CRC(1))
        If str.Length <> 4 Then
            If str.Length = 3 Then

                If CRC(0) < 16 Then
                    str = "0" + str

                ElseIf CRC(1) < 16 Then
                    str = str(0) + str(1) + "0" + str(2)
                End If

            ElseIf str.Length = 2 Then

                If (CRC(0) < CStr(16) + CStr(CRC(1))) < 16 Then
                    str = "0" + str(0) + "0" + str(1)

                ElseIf (CRC(0) < CStr(16) + CStr(CRC(1))) >= 16 Then
                    str = "0" + str(0) + str(1) + str(2)

                ElseIf (CRC(0) >= CStr(16) + CStr(CRC(1))) < 16 Then
                    str = str(0) + str(1) + "0" + str(2)
                End If

            ElseIf str.Length = 1 Then

                If (CRC(0) = CStr(0) + CStr(CRC(1))) < 16 Then
                    str = "000" + str(0)
                ElseIf (CRC(0) < CStr(16) + CStr(CRC(1))) = 0 Then
                    str = "0" + str(0) + "00"
                ElseIf (CRC(0) = CStr(0) + CStr(CRC(1))) = 0 Then
                    str = "0000"
                End If
            End If
        End If

        Dim bytes(1) As Byte
        Dim k = 0
        For inst = 1 To str.Length Step 2
            bytes(k) = Convert.ToByte(str(inst - 1) + str(inst), 16)
            k += 1
        Next

        Return str
    End Function

End Module
