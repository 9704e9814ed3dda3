' Builds the text of a CANopen EDS (electronic data sheet) and returns it in two pieces chosen by
' the Part argument. Part 0 returns fixed header sections: file and device information, baud
' rates, dummy usage, and the numbered lists of mandatory, optional and manufacturer object
' indexes. Part 1 sorts the indexes of ParameterLibrary.CAN_OBJECTS as hex text and groups entries
' that share an index. It then builds one row per object in a local table and writes either a
' plain section for a lone object or a record header followed by sub-sections for a group. Part 1
' ends with the text from OtherParameter. Each call starts from an empty string, so header and
' object sections come from separate calls. The only module state read here is NewFileName.
Partial Public Module CreateAddingfile
    ''' <summary>
    ''' Returns the EDS text for one Part. With no As clause the result is typed Object, and a Part
    ''' other than 0 or 1 matches no case.
    ''' </summary>
    Public Function EDSformat(Part As Integer)
        Dim EDS As String
        Select Case Part
            Case 0 'The start
                EDS = "[FileInfo]" & vbNewLine
                ' NewFileName is read from module state at call time. If it has not been set,
                ' concatenating Nothing gives an empty FileName value rather than an error.
                EDS = EDS & "FileName=" & NewFileName & vbNewLine
                EDS = EDS & "FileVersion=1" & vbNewLine
                EDS = EDS & "FileRevision=0" & vbNewLine
                EDS = EDS & "EDSVersion=1.0" & vbNewLine
                EDS = EDS & "Description=AZ3 CANOpen EDS" & vbNewLine
                ' The creation moment is read once and written with fixed invariant formats, so
                ' the machine's date and time settings do not change the header values.
                Dim Created As Date = Date.Now
                EDS = EDS & "CreationTime=" & Created.ToString("hh:mmtt", System.Globalization.CultureInfo.InvariantCulture) & vbNewLine
                EDS = EDS & "CreationDate=" & Created.ToString("MM-dd-yyyy", System.Globalization.CultureInfo.InvariantCulture) & vbNewLine
                EDS = EDS & "CreatedBy=" & "BRAROTIA-Interface" & vbNewLine
                EDS = EDS & "ModificationTime=" & vbNewLine
                EDS = EDS & "ModificationDate=" & vbNewLine
                EDS = EDS & "ModifiedBy=" & vbNewLine & vbNewLine
                EDS = EDS & "[DeviceInfo]" & vbNewLine
                EDS = EDS & "VendorName=BRAROTIA-Electric Motors" & vbNewLine
                EDS = EDS & "VendorNumber=0x42B" & vbNewLine
                EDS = EDS & "ProductName=CANopen device" & vbNewLine
                EDS = EDS & "ProductNumber=07" & vbNewLine
                EDS = EDS & "RevisionNumber=0x2" & vbNewLine
                EDS = EDS & "OrderCode=01" & vbNewLine
                ' Each BaudRate_ key carries a rate in kbit/s; 1 marks the rate as supported and 0
                ' as not supported.
                EDS = EDS & "BaudRate_10=0" & vbNewLine
                EDS = EDS & "BaudRate_20=1" & vbNewLine
                EDS = EDS & "BaudRate_50=1" & vbNewLine
                EDS = EDS & "BaudRate_125=1" & vbNewLine
                EDS = EDS & "BaudRate_250=1" & vbNewLine
                EDS = EDS & "BaudRate_500=1" & vbNewLine
                EDS = EDS & "BaudRate_800=0" & vbNewLine
                EDS = EDS & "BaudRate_1000=1" & vbNewLine
                EDS = EDS & "DynamicChannelsSupported=0" & vbNewLine
                EDS = EDS & "GroupMessaging=0" & vbNewLine
                EDS = EDS & "LSS_Supported=0" & vbNewLine
                EDS = EDS & "Granularity=8" & vbNewLine
                EDS = EDS & "SimpleBootUpSlave=0" & vbNewLine
                EDS = EDS & "SimpleBootUpMaster=1" & vbNewLine

                ' Both counts match the listed indexes: four receive entries (0x1400–0x1403 with
                ' mappings 0x1600–0x1603) and four transmit entries (0x1800–0x1803 with
                ' 0x1A00–0x1A03).
                EDS = EDS & "NrOfRXPDO=4" & vbNewLine
                EDS = EDS & "NrOfTXPDO=4" & vbNewLine & vbNewLine
                EDS = EDS & "[Comments]" & vbNewLine & "Lines=0" & vbNewLine & vbNewLine
                ' In a dummy usage section, a key DummyNNNN=1 allows data type NNNN to be used as
                ' a filler entry in a PDO mapping. Only 0000 is disabled here.
                EDS = EDS & "[DummyUsage]" & vbNewLine
                EDS = EDS & "Dummy0000=0" & vbNewLine
                EDS = EDS & "Dummy0001=1" & vbNewLine
                EDS = EDS & "Dummy0002=1" & vbNewLine
                EDS = EDS & "Dummy0003=1" & vbNewLine
                EDS = EDS & "Dummy0004=1" & vbNewLine
                EDS = EDS & "Dummy0005=1" & vbNewLine
                EDS = EDS & "Dummy0006=1" & vbNewLine
                EDS = EDS & "Dummy0007=1" & vbNewLine & vbNewLine
                EDS = EDS & "[MandatoryObjects]" & vbNewLine
                ' SupportedObjects must equal the number of numbered lines that follow. Adding or
                ' removing an index means renumbering the lines and updating this count together.
                EDS = EDS & "SupportedObjects=3" & vbNewLine
                EDS = EDS & "1=0x1000" & vbNewLine
                EDS = EDS & "2=0x1001" & vbNewLine
                EDS = EDS & "3=0x1018" & vbNewLine & vbNewLine
                EDS = EDS & "[OptionalObjects]" & vbNewLine
                ' These 106 indexes are fixed text, not taken from ParameterLibrary.CAN_OBJECTS,
                ' which Part 1 walks. An object added to the library only shows up here if a line
                ' is added and the count raised.
                EDS = EDS & "SupportedObjects=106" & vbNewLine
                EDS = EDS & "1=0x1003" & vbNewLine
                EDS = EDS & "2=0x1005" & vbNewLine
                EDS = EDS & "3=0x1006" & vbNewLine
                EDS = EDS & "4=0x100C" & vbNewLine
                EDS = EDS & "5=0x100D" & vbNewLine
                EDS = EDS & "6=0x1010" & vbNewLine
                EDS = EDS & "7=0x1014" & vbNewLine
                EDS = EDS & "8=0x1016" & vbNewLine
                EDS = EDS & "9=0x1017" & vbNewLine
                EDS = EDS & "10=0x1200" & vbNewLine
                EDS = EDS & "11=0x1400" & vbNewLine
                EDS = EDS & "12=0x1401" & vbNewLine
                EDS = EDS & "13=0x1402" & vbNewLine
                EDS = EDS & "14=0x1403" & vbNewLine
                EDS = EDS & "15=0x1600" & vbNewLine
                EDS = EDS & "16=0x1601" & vbNewLine
                EDS = EDS & "17=0x1602" & vbNewLine
                EDS = EDS & "18=0x1603" & vbNewLine
                EDS = EDS & "19=0x1800" & vbNewLine
                EDS = EDS & "20=0x1801" & vbNewLine
                EDS = EDS & "21=0x1802" & vbNewLine
                EDS = EDS & "22=0x1803" & vbNewLine
                EDS = EDS & "23=0x1A00" & vbNewLine
                EDS = EDS & "24=0x1A01" & vbNewLine
                EDS = EDS & "25=0x1A02" & vbNewLine
                EDS = EDS & "26=0x1A03" & vbNewLine
                EDS = EDS & "27=0x6040" & vbNewLine
                EDS = EDS & "28=0x6041" & vbNewLine
                EDS = EDS & "29=0x6042" & vbNewLine
                EDS = EDS & "30=0x6043" & vbNewLine
                EDS = EDS & "31=0x6044" & vbNewLine
                EDS = EDS & "32=0x6046" & vbNewLine
                EDS = EDS & "33=0x6048" & vbNewLine
                EDS = EDS & "34=0x6049" & vbNewLine
                EDS = EDS & "35=0x604A" & vbNewLine
                EDS = EDS & "36=0x604B" & vbNewLine
                EDS = EDS & "37=0x604C" & vbNewLine
                EDS = EDS & "38=0x605A" & vbNewLine
                EDS = EDS & "39=0x605B" & vbNewLine
                EDS = EDS & "40=0x605C" & vbNewLine
                EDS = EDS & "41=0x605D" & vbNewLine
                EDS = EDS & "42=0x605E" & vbNewLine
                EDS = EDS & "43=0x6060" & vbNewLine
                EDS = EDS & "44=0x6061" & vbNewLine
                EDS = EDS & "45=0x6062" & vbNewLine
                EDS = EDS & "46=0x6063" & vbNewLine
                EDS = EDS & "47=0x6064" & vbNewLine
                EDS = EDS & "48=0x6065" & vbNewLine
                EDS = EDS & "49=0x6066" & vbNewLine
                EDS = EDS & "50=0x6067" & vbNewLine
                EDS = EDS & "51=0x6068" & vbNewLine
                EDS = EDS & "52=0x6069" & vbNewLine
                EDS = EDS & "53=0x606B" & vbNewLine
                EDS = EDS & "54=0x606C" & vbNewLine
                EDS = EDS & "55=0x6071" & vbNewLine
                EDS = EDS & "56=0x6072" & vbNewLine
                EDS = EDS & "57=0x6073" & vbNewLine
                EDS = EDS & "58=0x6074" & vbNewLine
                EDS = EDS & "59=0x6075" & vbNewLine
                EDS = EDS & "60=0x6076" & vbNewLine
                EDS = EDS & "61=0x6077" & vbNewLine
                EDS = EDS & "62=0x6078" & vbNewLine
                EDS = EDS & "63=0x6079" & vbNewLine
                EDS = EDS & "64=0x607A" & vbNewLine
                EDS = EDS & "65=0x607B" & vbNewLine
                EDS = EDS & "66=0x607C" & vbNewLine
                EDS = EDS & "67=0x607D" & vbNewLine
                EDS = EDS & "68=0x607E" & vbNewLine
                EDS = EDS & "69=0x607F" & vbNewLine
                EDS = EDS & "70=0x6080" & vbNewLine
                EDS = EDS & "71=0x6081" & vbNewLine
                EDS = EDS & "72=0x6083" & vbNewLine
                EDS = EDS & "73=0x6084" & vbNewLine
                EDS = EDS & "74=0x6085" & vbNewLine
                EDS = EDS & "75=0x6086" & vbNewLine
                EDS = EDS & "76=0x6087" & vbNewLine
                EDS = EDS & "77=0x6089" & vbNewLine
                EDS = EDS & "78=0x608A" & vbNewLine
                EDS = EDS & "79=0x608B" & vbNewLine
                EDS = EDS & "80=0x608C" & vbNewLine
                EDS = EDS & "81=0x608D" & vbNewLine
                EDS = EDS & "82=0x608E" & vbNewLine
                EDS = EDS & "83=0x608F" & vbNewLine
                EDS = EDS & "84=0x6090" & vbNewLine
                EDS = EDS & "85=0x6091" & vbNewLine
                EDS = EDS & "86=0x6092" & vbNewLine
                EDS = EDS & "87=0x6093" & vbNewLine
                EDS = EDS & "88=0x6094" & vbNewLine
                EDS = EDS & "89=0x6097" & vbNewLine
                EDS = EDS & "90=0x6098" & vbNewLine
                EDS = EDS & "91=0x6099" & vbNewLine
                EDS = EDS & "92=0x609A" & vbNewLine
                EDS = EDS & "93=0x60C5" & vbNewLine
                EDS = EDS & "94=0x60C6" & vbNewLine
                EDS = EDS & "95=0x60E0" & vbNewLine
                EDS = EDS & "96=0x60E1" & vbNewLine
                EDS = EDS & "97=0x60F6" & vbNewLine
                EDS = EDS & "98=0x60F9" & vbNewLine
                EDS = EDS & "99=0x60FB" & vbNewLine
                EDS = EDS & "100=0x60FD" & vbNewLine
                EDS = EDS & "101=0x60FF" & vbNewLine
                EDS = EDS & "102=0x6200" & vbNewLine
                EDS = EDS & "103=0x6220" & vbNewLine
                EDS = EDS & "104=0x6402" & vbNewLine
                EDS = EDS & "105=0x6410" & vbNewLine
                EDS = EDS & "106=0x6502" & vbNewLine & vbNewLine
                EDS = EDS & "[ManufacturerObjects]" & vbNewLine
                ' The 140 entries cover 0x2000 through 0x208B without gaps: 0x8B is 139, plus one
                ' for 0x2000, gives 140.
                EDS = EDS & "SupportedObjects=140" & vbNewLine
                EDS = EDS & "1=0x2000" & vbNewLine
                EDS = EDS & "2=0x2001" & vbNewLine
                EDS = EDS & "3=0x2002" & vbNewLine
                EDS = EDS & "4=0x2003" & vbNewLine
                EDS = EDS & "5=0x2004" & vbNewLine
                EDS = EDS & "6=0x2005" & vbNewLine
                EDS = EDS & "7=0x2006" & vbNewLine
                EDS = EDS & "8=0x2007" & vbNewLine
                EDS = EDS & "9=0x2008" & vbNewLine
                EDS = EDS & "10=0x2009" & vbNewLine
                EDS = EDS & "11=0x200A" & vbNewLine
                EDS = EDS & "12=0x200B" & vbNewLine
                EDS = EDS & "13=0x200C" & vbNewLine
                EDS = EDS & "14=0x200D" & vbNewLine
                EDS = EDS & "15=0x200E" & vbNewLine
                EDS = EDS & "16=0x200F" & vbNewLine
                EDS = EDS & "17=0x2010" & vbNewLine
                EDS = EDS & "18=0x2011" & vbNewLine
                EDS = EDS & "19=0x2012" & vbNewLine
                EDS = EDS & "20=0x2013" & vbNewLine
                EDS = EDS & "21=0x2014" & vbNewLine
                EDS = EDS & "22=0x2015" & vbNewLine
                EDS = EDS & "23=0x2016" & vbNewLine
                EDS = EDS & "24=0x2017" & vbNewLine
                EDS = EDS & "25=0x2018" & vbNewLine
                EDS = EDS & "26=0x2019" & vbNewLine
                EDS = EDS & "27=0x201A" & vbNewLine
                EDS = EDS & "28=0x201B" & vbNewLine
                EDS = EDS & "29=0x201C" & vbNewLine
                EDS = EDS & "30=0x201D" & vbNewLine
                EDS = EDS & "31=0x201E" & vbNewLine
                EDS = EDS & "32=0x201F" & vbNewLine
                EDS = EDS & "33=0x2020" & vbNewLine
                EDS = EDS & "34=0x2021" & vbNewLine
                EDS = EDS & "35=0x2022" & vbNewLine
                EDS = EDS & "36=0x2023" & vbNewLine
                EDS = EDS & "37=0x2024" & vbNewLine
                EDS = EDS & "38=0x2025" & vbNewLine
                EDS = EDS & "39=0x2026" & vbNewLine
                EDS = EDS & "40=0x2027" & vbNewLine
                EDS = EDS & "41=0x2028" & vbNewLine
                EDS = EDS & "42=0x2029" & vbNewLine
                EDS = EDS & "43=0x202A" & vbNewLine
                EDS = EDS & "44=0x202B" & vbNewLine
                EDS = EDS & "45=0x202C" & vbNewLine
                EDS = EDS & "46=0x202D" & vbNewLine
                EDS = EDS & "47=0x202E" & vbNewLine
                EDS = EDS & "48=0x202F" & vbNewLine
                EDS = EDS & "49=0x2030" & vbNewLine
                EDS = EDS & "50=0x2031" & vbNewLine
                EDS = EDS & "51=0x2032" & vbNewLine
                EDS = EDS & "52=0x2033" & vbNewLine
                EDS = EDS & "53=0x2034" & vbNewLine
                EDS = EDS & "54=0x2035" & vbNewLine
                EDS = EDS & "55=0x2036" & vbNewLine
                EDS = EDS & "56=0x2037" & vbNewLine
                EDS = EDS & "57=0x2038" & vbNewLine
                EDS = EDS & "58=0x2039" & vbNewLine
                EDS = EDS & "59=0x203A" & vbNewLine
                EDS = EDS & "60=0x203B" & vbNewLine
                EDS = EDS & "61=0x203C" & vbNewLine
                EDS = EDS & "62=0x203D" & vbNewLine
                EDS = EDS & "63=0x203E" & vbNewLine
                EDS = EDS & "64=0x203F" & vbNewLine
                EDS = EDS & "65=0x2040" & vbNewLine
                EDS = EDS & "66=0x2041" & vbNewLine
                EDS = EDS & "67=0x2042" & vbNewLine
                EDS = EDS & "68=0x2043" & vbNewLine
                EDS = EDS & "69=0x2044" & vbNewLine
                EDS = EDS & "70=0x2045" & vbNewLine
                EDS = EDS & "71=0x2046" & vbNewLine
                EDS = EDS & "72=0x2047" & vbNewLine
                EDS = EDS & "73=0x2048" & vbNewLine
                EDS = EDS & "74=0x2049" & vbNewLine
                EDS = EDS & "75=0x204A" & vbNewLine
                EDS = EDS & "76=0x204B" & vbNewLine
                EDS = EDS & "77=0x204C" & vbNewLine
                EDS = EDS & "78=0x204D" & vbNewLine
                EDS = EDS & "79=0x204E" & vbNewLine
                EDS = EDS & "80=0x204F" & vbNewLine
                EDS = EDS & "81=0x2050" & vbNewLine
                EDS = EDS & "82=0x2051" & vbNewLine
                EDS = EDS & "83=0x2052" & vbNewLine
                EDS = EDS & "84=0x2053" & vbNewLine
                EDS = EDS & "85=0x2054" & vbNewLine
                EDS = EDS & "86=0x2055" & vbNewLine
                EDS = EDS & "87=0x2056" & vbNewLine
                EDS = EDS & "88=0x2057" & vbNewLine
                EDS = EDS & "89=0x2058" & vbNewLine
                EDS = EDS & "90=0x2059" & vbNewLine
                EDS = EDS & "91=0x205A" & vbNewLine
                EDS = EDS & "92=0x205B" & vbNewLine
                EDS = EDS & "93=0x205C" & vbNewLine
                EDS = EDS & "94=0x205D" & vbNewLine
                EDS = EDS & "95=0x205E" & vbNewLine
                EDS = EDS & "96=0x205F" & vbNewLine
                EDS = EDS & "97=0x2060" & vbNewLine
                EDS = EDS & "98=0x2061" & vbNewLine
                EDS = EDS & "99=0x2062" & vbNewLine
                EDS = EDS & "100=0x2063" & vbNewLine
                EDS = EDS & "101=0x2064" & vbNewLine
                EDS = EDS & "102=0x2065" & vbNewLine
                EDS = EDS & "103=0x2066" & vbNewLine
                EDS = EDS & "104=0x2067" & vbNewLine
                EDS = EDS & "105=0x2068" & vbNewLine
                EDS = EDS & "106=0x2069" & vbNewLine
                EDS = EDS & "107=0x206A" & vbNewLine
                EDS = EDS & "108=0x206B" & vbNewLine
                EDS = EDS & "109=0x206C" & vbNewLine
                EDS = EDS & "110=0x206D" & vbNewLine
                EDS = EDS & "111=0x206E" & vbNewLine
                EDS = EDS & "112=0x206F" & vbNewLine
                EDS = EDS & "113=0x2070" & vbNewLine
                EDS = EDS & "114=0x2071" & vbNewLine
                EDS = EDS & "115=0x2072" & vbNewLine
                EDS = EDS & "116=0x2073" & vbNewLine
                EDS = EDS & "117=0x2074" & vbNewLine
                EDS = EDS & "118=0x2075" & vbNewLine
                EDS = EDS & "119=0x2076" & vbNewLine
                EDS = EDS & "120=0x2077" & vbNewLine
                EDS = EDS & "121=0x2078" & vbNewLine
                EDS = EDS & "122=0x2079" & vbNewLine
                EDS = EDS & "123=0x207A" & vbNewLine
                EDS = EDS & "124=0x207B" & vbNewLine
                EDS = EDS & "125=0x207C" & vbNewLine
                EDS = EDS & "126=0x207D" & vbNewLine
                EDS = EDS & "127=0x207E" & vbNewLine
                EDS = EDS & "128=0x207F" & vbNewLine
                EDS = EDS & "129=0x2080" & vbNewLine
                EDS = EDS & "130=0x2081" & vbNewLine
                EDS = EDS & "131=0x2082" & vbNewLine
                EDS = EDS & "132=0x2083" & vbNewLine
                EDS = EDS & "133=0x2084" & vbNewLine
                EDS = EDS & "134=0x2085" & vbNewLine
                EDS = EDS & "135=0x2086" & vbNewLine
                EDS = EDS & "136=0x2087" & vbNewLine
                EDS = EDS & "137=0x2088" & vbNewLine
                EDS = EDS & "138=0x2089" & vbNewLine
                EDS = EDS & "139=0x208A" & vbNewLine
                EDS = EDS & "140=0x208B" & vbNewLine & vbNewLine
            Case 1
                ' Have2018ADD is True while the output loop is inside a run of rows that share one
                ' index. It decides whether a row opens a new record or continues the current one.
                Dim Have2018ADD As Boolean = False
                Dim Add As Boolean = False
                ' Fixed capacities apply: ListObjects holds up to 601 "index,subindex" strings,
                ' ListIndex2 up to 301 "index,lastOffset" strings, and List up to 301 rows of
                ' eight columns. The columns are hex index, name, object type, data type code,
                ' access, default value, PDO mapping and subindex.
                Dim ListObjects(600) As String
                Dim ListIndex2(300) As String
                Dim List(7, 300) As String
                ' ListIndex has one slot per library object, so duplicate indexes stay as separate
                ' slots until they are grouped below.
                Dim ListIndex(ParameterLibrary.CAN_OBJECTS.Length - 1) As String
                Dim Removed, Removed2, Temp1Index, Tfrmp2Index As Integer
                Dim Subindex, Valuename As String
                Dim Temp1Subindex, TempValueName As String
                Dim SubIndex2 As Integer
                Dim SubIndexCount As Integer
                Dim TempSubIndex As String
                Dim TempVal As String
                Dim i As Integer
                ' Insertion sort: each new hex index goes into the next free slot and is swapped
                ' down past every earlier value it is smaller than. For example, with
                ' "1000","1400" already placed, inserting "1018" swaps with "1400", giving
                ' "1000","1018","1400".
                For Each obj In ParameterLibrary.CAN_OBJECTS
                    If obj.Index = &H6220 Then

                    End If
                    ListIndex(Removed) = Hex(obj.Index)
                    For j = 0 To ParameterLibrary.CAN_OBJECTS.Length - 1
                        ' Slots after the newest item are still Nothing, so the scan stops just
                        ' past the item being inserted.
                        If ListIndex(j) = Nothing Then
                            Exit For
                        End If
                        ' Values are compared as strings. Hex gives uppercase digits without
                        ' leading zeros, so four-digit indexes sort in numeric order. Equal values
                        ' are never swapped, which leaves duplicates next to each other.
                        If ListIndex(Removed) < ListIndex(j) Then
                            Temp1Subindex = ListIndex(j)
                            TempValueName = ListIndex(Removed)
                            ListIndex(j) = TempValueName
                            ListIndex(Removed) = Temp1Subindex
                        End If
                    Next
                    Removed = Removed + 1
                Next
                ' Run-length pass: for each run of equal indexes, ListIndex2 at the run's first
                ' position gets "index,count-1". The loop variable is then moved forward so the
                ' rest of the run is skipped.
                For i = 0 To ListIndex.Length - 1
                    Removed = i
                    SubIndexCount = 0
                    Do
                        If i >= ParameterLibrary.CAN_OBJECTS.Length Then Exit Do
                        ' Runs of 2018, 2019, 201B or 200D collapse to a single entry with offset
                        ' 0, however many library objects share that index.
                        If ListIndex(i) = ListIndex(Removed) And (ListIndex(Removed) = "2018" Or ListIndex(Removed) = "2019" Or ListIndex(Removed) = "201B" Or ListIndex(Removed) = "200D") Then
                            ' A later member of one of these runs sees the same value one slot
                            ' back and leaves without writing, so only the run's first slot is
                            ' filled.
                            If ListIndex(Removed - 1) = ListIndex(Removed) Then
                                Exit Do
                            End If
                            SubIndexCount = SubIndexCount + 1
                            Removed = Removed + 1
                            ListIndex2(i) = ListIndex(i) & "," & SubIndexCount - 1
                            i = i + SubIndexCount - 1
                            Exit Do
                        End If
                        ' The last slot has no following value to end the run, so its entry is
                        ' written here instead of in the Else branch.
                        If ListIndex(i) = ListIndex(Removed) And i = ListIndex.Length - 1 Then
                            SubIndexCount = SubIndexCount + 1
                            Removed = Removed + 1
                            ListIndex2(i) = ListIndex(i) & "," & SubIndexCount - 1
                        ElseIf ListIndex(i) = ListIndex(Removed) Then
                            SubIndexCount = SubIndexCount + 1
                            Removed = Removed + 1
                        Else
                            ' Here the run has ended. Example: "1018" at positions 1–3 and "1400"
                            ' at 4 gives a count of 3, so position 1 stores "1018,2". Then i
                            ' becomes 3 and Next moves it to 4.
                            ListIndex2(i) = ListIndex(i) & "," & SubIndexCount - 1
                            i = i + SubIndexCount - 1
                            Exit Do
                        End If
                    Loop Until Removed = ParameterLibrary.CAN_OBJECTS.Length
                Next
                Subindex = ""
                Valuename = ""
                Temp1Index = 0
                SubIndex2 = 0
                ' Compaction: filled entries are moved to the front in order. An entry starting
                ' "0," is dropped; that is the text Hex gives for an Index of 0.
                For Each obj In ListIndex2
                    If obj = Nothing Then
                        Continue For
                    Else
                        If obj(0) & obj(1) = "0," Then
                            Continue For
                        Else
                            ListIndex2(SubIndex2) = obj
                            SubIndex2 = SubIndex2 + 1
                        End If
                    End If
                Next
                ' ReDim Preserve shrinks the array to the number of kept entries, so Length below
                ' counts only real groups.
                ReDim Preserve ListIndex2(SubIndex2 - 1)
                Temp1Index = 1
                SubIndex2 = 0
                ' Expands each grouped index back into one "index,subindex" string per matching
                ' library object, in the library's own order within that index. The count after
                ' the comma is read but not used for the lookup.
                Do Until Temp1Index = ListIndex2.Length + 1
                    Dim Temp(2) As String
                    Temp = Split(ListIndex2(Temp1Index - 1), ",", 2, CompareMethod.Text)
                    Valuename = Temp(0)
                    Subindex = Temp(1)
                    For Each obj In ParameterLibrary.CAN_OBJECTS
                        ' Objects at 2068 whose register is Input match the first branch, which is
                        ' empty, so they are never added to ListObjects.
                        If Hex(obj.Index) = "2068" And obj.register = "Input" Then
                        ElseIf Valuename = Hex(obj.Index) Then
                            ListObjects(SubIndex2) = Valuename & "," & obj.SubIndex
                            SubIndex2 = SubIndex2 + 1
                            ' For these four indexes only the first matching object is taken,
                            ' which agrees with the single entry kept for them in the grouping
                            ' pass.
                            If Valuename = "200D" Or Valuename = "2018" Or Valuename = "2019" Or Valuename = "201B" Then
                                Exit For
                            End If
                        End If
                    Next
                    Temp1Index = Temp1Index + 1
                Loop
                SubIndex2 = 0
                ' The same front-packing as above: unused slots of the 601-entry array are removed
                ' before the rows are built.
                For Each obj In ListObjects
                    If Not obj = Nothing Then
                        ListObjects(SubIndex2) = obj
                        SubIndex2 = SubIndex2 + 1
                    End If
                Next
                ReDim Preserve ListObjects(SubIndex2 - 1)
                SubIndex2 = 0
                Temp1Index = 0
                Tfrmp2Index = 0
                ' Builds one row of List per "index,subindex" pair. Tfrmp2Index counts the rows
                ' written, and the output loop below relies on that count.
                For i = 0 To ListObjects.Length - 1
                    Dim temp(2) As String
                    Dim temp_(2) As String
                    ' Temp1Index moves forward only when a matching object is found, so it can
                    ' differ from i. The look-ahead split into TempSubIndex and TempVal does not
                    ' feed the row.
                    temp = Split(ListObjects(Temp1Index), ",", 2, CompareMethod.Text)
                    Valuename = temp(0)
                    Subindex = temp(1)
                    If i = ListObjects.Length - 1 Then
                    Else
                        temp_ = Split(ListObjects(Temp1Index + 1), ",", 2, CompareMethod.Text)
                        TempSubIndex = temp_(0)
                        TempVal = temp_(1)
                    End If
                    For Each obj In ParameterLibrary.CAN_OBJECTS
                        ' Only the first object in the library with both the same hex index and
                        ' the same SubIndex fills the row; any later duplicate pair is ignored.
                        If Hex(obj.Index) = Valuename AndAlso obj.SubIndex = Subindex Then

                            List(0, Tfrmp2Index) = Valuename
                            List(1, Tfrmp2Index) = obj.FirmwareName
                            ' Object type 7 is the EDS code for a plain variable; record headers
                            ' written below use 0x9 instead.
                            List(2, Tfrmp2Index) = 7
                            ' These are EDS data type codes: signed 8, 16 and 32 bit are 2, 3 and
                            ' 4; unsigned 8, 16 and 32 bit are 5, 6 and 7; a 32-bit float is 8. A
                            ' Type outside 0–6 leaves the DataType cell empty.
                            If obj.Type = 0 Then
                                List(3, Tfrmp2Index) = 2
                            ElseIf obj.Type = 1 Then
                                List(3, Tfrmp2Index) = 5
                            ElseIf obj.Type = 2 Then
                                List(3, Tfrmp2Index) = 3
                            ElseIf obj.Type = 3 Then
                                List(3, Tfrmp2Index) = 6
                            ElseIf obj.Type = 4 Then
                                List(3, Tfrmp2Index) = 4
                            ElseIf obj.Type = 5 Then
                                List(3, Tfrmp2Index) = 7
                            ElseIf obj.Type = 6 Then
                                List(3, Tfrmp2Index) = 8
                            End If
                            ' Hold and Coil registers map to read-write and Input to read-only.
                            ' Any other register text leaves AccessType empty.
                            If obj.Register = "Hold" Then
                                List(4, Tfrmp2Index) = "RW"
                            ElseIf obj.Register = "Coil" Then
                                List(4, Tfrmp2Index) = "RW"
                            ElseIf obj.Register = "Input" Then
                                List(4, Tfrmp2Index) = "RO"
                            End If
                            ' The default value is read from the view of Val that matches Type;
                            ' for example, Type 3 reads UShortv. The same Type decides both
                            ' DataType and which field is read.
                            If obj.Type = 6 Then
                                List(5, Tfrmp2Index) = obj.Val.Floatv
                            ElseIf obj.Type = 5 Then
                                List(5, Tfrmp2Index) = obj.Val.UIntv
                            ElseIf obj.Type = 4 Then
                                List(5, Tfrmp2Index) = obj.Val.Intv
                            ElseIf obj.Type = 3 Then
                                List(5, Tfrmp2Index) = obj.Val.UShortv
                            ElseIf obj.Type = 2 Then
                                List(5, Tfrmp2Index) = obj.Val.Shortv
                            ElseIf obj.Type = 1 Then
                                List(5, Tfrmp2Index) = obj.Val.Bytev0
                            ElseIf obj.Type = 0 Then
                                List(5, Tfrmp2Index) = obj.Val.SBytev0
                            End If
                            List(6, Tfrmp2Index) = obj.pdomapping
                            List(7, Tfrmp2Index) = Subindex
                            Tfrmp2Index = Tfrmp2Index + 1
                            Temp1Index = Temp1Index + 1
                            Exit For
                        End If
                    Next
                Next
                Removed2 = 0
                ' Writes the sections. The grouping relies on rows with the same index lying next
                ' to each other, which the earlier sort ensures.
                For i = 0 To Tfrmp2Index - 1
                    If List(0, i) = "6220" Then
                    End If
                    ' Not binds looser than = and And binds tighter than Or. The test therefore
                    ' reads: outside a group, and either the next row has the same index or this
                    ' row's subindex is not 0. Such a row opens a record.
                    If List(0, i) = List(0, i + 1) And Not Have2018ADD Or Not List(7, i) = 0 And Not Have2018ADD Then
                        Removed2 = 0
                        ' Removed2 counts the other rows with this index. For three rows of 1018
                        ' it ends at 2.
                        For j = 0 To Tfrmp2Index - 1
                            If List(0, i) = List(0, j) And i <> j Then
                                Removed2 = 1 + Removed2
                            End If
                        Next
                        EDS = EDS & "[" & List(0, i) & "]" & vbNewLine
                        ' With Removed2 = 2 this writes SubNumber=3. The sub0 entry below also
                        ' gets DefaultValue=3, the number of rows in the group.
                        EDS = EDS & "SubNumber=" & Removed2 + 1 & vbNewLine
                        EDS = EDS & "ParameterName=Nameinlist" & vbNewLine
                        EDS = EDS & "ObjectType=0x9" & vbNewLine & vbNewLine
                        ' A group whose first entry is itself at subindex 0 gets that entry as its
                        ' sub0 below, not a second sub0 section.
                        If List(7, i) <> 0 Then
                            EDS = EDS & "[" & List(0, i) & "sub0]" & vbNewLine
                            EDS = EDS & "ParameterName=taurus_max_entry_obj" & List(0, i) & vbNewLine
                            EDS = EDS & "ObjectType=" & List(2, i) & vbNewLine
                            EDS = EDS & "DataType=5" & vbNewLine
                            EDS = EDS & "AccessType=RO" & vbNewLine
                            EDS = EDS & "DefaultValue=" & Removed2 + 1 & vbNewLine
                            EDS = EDS & "PDOMapping=" & List(6, i) & vbNewLine & vbNewLine
                        End If
                        Add = False
                    Else
                        ' A lone row at subindex 0 outside any group becomes one plain variable
                        ' section named by the bare index.
                        If Not Have2018ADD Then
                            EDS = EDS & "[" & List(0, i) & "]" & vbNewLine
                            EDS = EDS & "ParameterName=" & List(1, i) & vbNewLine
                            EDS = EDS & "ObjectType=" & List(2, i) & vbNewLine
                            EDS = EDS & "DataType=" & List(3, i) & vbNewLine
                            EDS = EDS & "AccessType=" & List(4, i) & vbNewLine
                            EDS = EDS & "DefaultValue=" & List(5, i) & vbNewLine
                            EDS = EDS & "PDOMapping=" & List(6, i) & vbNewLine & vbNewLine
                            ' Continue For skips the sub-section and the group check below, so
                            ' Have2018ADD stays False for the next row.
                            Continue For
                        Else
                            If Not Have2018ADD Then
                                Continue For
                            End If
                            ' When Add is set, a sub0 section with the record's entry count is
                            ' written before this row's own sub-section.
                            If Add = True Then
                                EDS = EDS & "[" & List(0, i) & "sub0]" & vbNewLine
                                EDS = EDS & "ParameterName=taurus_max_entry_obj" & List(0, i) & vbNewLine
                                EDS = EDS & "ObjectType=" & List(2, i) & vbNewLine
                                EDS = EDS & "DataType=5" & vbNewLine
                                EDS = EDS & "AccessType=RO" & vbNewLine
                                EDS = EDS & "DefaultValue=" & Removed2 + 1 & vbNewLine
                                EDS = EDS & "PDOMapping=" & List(6, i) & vbNewLine & vbNewLine
                                Add = False
                            End If
                        End If
                    End If
                    ' Every row that opens or continues a record gets a section named index plus
                    ' "sub" plus its subindex text, for example "[1018sub2]".
                    EDS = EDS & "[" & List(0, i) & "sub" & List(7, i) & "]" & vbNewLine
                    EDS = EDS & "ParameterName=" & List(1, i) & vbNewLine
                    EDS = EDS & "ObjectType=" & List(2, i) & vbNewLine
                    EDS = EDS & "DataType=" & List(3, i) & vbNewLine
                    EDS = EDS & "AccessType=" & List(4, i) & vbNewLine
                    EDS = EDS & "DefaultValue=" & List(5, i) & vbNewLine
                    EDS = EDS & "PDOMapping=" & List(6, i) & vbNewLine & vbNewLine
                    ' If the next row shares the index, the following row continues this record.
                    ' Past the last row the cell is Nothing, which never equals an index, so the
                    ' record closes and Removed2 is reset.
                    If List(0, i) = List(0, i + 1) Then
                        Have2018ADD = True
                    Else
                        Have2018ADD = False
                        Removed2 = 0
                    End If
                Next

                'Add the special parts
                EDS = EDS & vbNewLine & OtherParameter()
        End Select
        ' If Part was neither 0 nor 1, EDS was never assigned, and Nothing is returned.
        Return EDS
    End Function
End Module
