' Builds the text of a CANopen XDD device description in four pieces, selected by Part. The pieces
' form one well-formed XML document only when the results for parts 0, 1, 2 and 3 are joined in
' that order, because part 1 opens the container, ApplicationProcess and parameterList that parts
' 2 and 3 close. Parts 1 and 3 each sort the hex indexes of ParameterLibrary.CAN_OBJECTS, group
' equal indexes, and expand every group after the first into an "index,subindex" list. Part 1
' turns that list into parameter entries whose default values are read from the matching controls
' on Form1. Part 3 turns the same kind of list into CANopenObject and CANopenSubObject elements,
' and the rest of the text is fixed markup.
Partial Public Module CreateAddingfile
    ''' <summary>
    ''' Fil starts as Nothing on every call, so a part never carries text over from an earlier call.
    ''' A Part value outside 0 to 3 returns Nothing. With no As clause, the string comes back typed
    ''' as Object.
    ''' </summary>
    Function XDDformat(Part As Integer)

        Dim Fil As String
        Select Case Part
            Case 0
                ' Part 0 is only the XML declaration. Part 1 does not repeat it, so callers must
                ' prepend part 0 themselves.
                Fil = "<?xml version=""1.0"" encoding=""utf-8""?>" & vbCrLf
            Case 1
                ' Fil is still Nothing here, and concatenating Nothing with a string yields the
                ' string. This root element is closed only at the end of part 3.
                Fil = Fil & "<ISO15745ProfileContainer xmlns:xsi=""http://www.w3.org/2001/XMLSchema-instance"" xmlns:xsd=""http://www.w3.org/2001/XMLSchema"" xmlns=""http://www.canopen.org/xml/1.0"">" & vbCrLf
                Fil = Fil & vbTab & "<ISO15745Profile>" & vbCrLf & vbTab & vbTab & "<ProfileHeader>" & vbCrLf
                Fil = Fil & vbTab & vbTab & vbTab & "<ProfileIdentification>CAN device profile</ProfileIdentification>" & vbCrLf
                Fil = Fil & vbTab & vbTab & vbTab & "<ProfileRevision>1</ProfileRevision>" & vbCrLf
                Fil = Fil & vbTab & vbTab & vbTab & "<ProfileName />" & vbCrLf
                Fil = Fil & vbTab & vbTab & vbTab & "<ProfileSource />" & vbCrLf
                Fil = Fil & vbTab & vbTab & vbTab & "<ProfileClassID>Device</ProfileClassID>" & vbCrLf
                Fil = Fil & vbTab & vbTab & vbTab & "<ISO15745Reference>" & vbCrLf
                Fil = Fil & vbTab & vbTab & vbTab & vbTab & "<ISO15745Part>1</ISO15745Part>" & vbCrLf
                Fil = Fil & vbTab & vbTab & vbTab & vbTab & "<ISO15745Edition>1</ISO15745Edition>" & vbCrLf
                Fil = Fil & vbTab & vbTab & vbTab & vbTab & "<ProfileTechnology>CANopen</ProfileTechnology>" & vbCrLf
                Fil = Fil & vbTab & vbTab & vbTab & "</ISO15745Reference>" & vbCrLf
                Fil = Fil & vbTab & vbTab & "</ProfileHeader>" & vbCrLf
                ' Every ProfileBody attribute is literal text, and fileName, fileCreator and
                ' fileModifiedBy are written empty. Nothing in this header comes from CAN_OBJECTS
                ' or Form1.
                Fil = Fil & vbTab & vbTab & "<ProfileBody xsi:type=""ProfileBody_Device_CANopen"" formatName=""CANopen"" formatVersion=""1.0"" fileName=""" & "" & """ fileCreator=""" & "" & """ fileCreationDate=""2021-04-08"" fileCreationTime=""16:04"" fileModificationDate=""2021-12-10"" fileModificationTime=""16:04"" fileModifiedBy=""" & "" & """ fileVersion=""0"" supportedLanguages=""en"">" & vbCrLf
                Fil = Fil & vbTab & vbTab & vbTab & "<DeviceIdentity>" & vbCrLf
                ' The whole DeviceIdentity block is fixed text and is the same on every call.
                Fil = Fil & vbTab & vbTab & vbTab & vbTab & "<vendorName readOnly=""true"">BRAROTIA Electric Motors</vendorName>" & vbCrLf
                Fil = Fil & vbTab & vbTab & vbTab & vbTab & "<vendorID>1067</vendorID>" & vbCrLf
                Fil = Fil & vbTab & vbTab & vbTab & vbTab & "<deviceFamily />" & vbCrLf
                Fil = Fil & vbTab & vbTab & vbTab & vbTab & "<productFamily readOnly=""true"" />" & vbCrLf
                Fil = Fil & vbTab & vbTab & vbTab & vbTab & "<productName readOnly=""true"">CANopen device</productName>" & vbCrLf
                Fil = Fil & vbTab & vbTab & vbTab & vbTab & "<productID>0</productID>" & vbCrLf
                Fil = Fil & vbTab & vbTab & vbTab & vbTab & "<productText readOnly=""true"">" & vbCrLf
                Fil = Fil & vbTab & vbTab & vbTab & vbTab & vbTab & "<description lang=""en"">FileDescription=AZ3 CANOpen EDS|EdsVersion=4.0|FileRevision=0|RevisionNum=0</description>" & vbCrLf
                Fil = Fil & vbTab & vbTab & vbTab & vbTab & "</productText>" & vbCrLf
                Fil = Fil & vbTab & vbTab & vbTab & vbTab & "<version versionType=""SW"" />" & vbCrLf
                Fil = Fil & vbTab & vbTab & vbTab & vbTab & "<version versionType=""FW"" />" & vbCrLf
                Fil = Fil & vbTab & vbTab & vbTab & vbTab & "<version versionType=""HW"" />" & vbCrLf
                Fil = Fil & vbTab & vbTab & vbTab & vbTab & "<specificationRevision />" & vbCrLf
                Fil = Fil & vbTab & vbTab & vbTab & vbTab & "<instanceName readOnly=""true"" />" & vbCrLf
                Fil = Fil & vbTab & vbTab & vbTab & "</DeviceIdentity>" & vbCrLf
                Fil = Fil & vbTab & vbTab & vbTab & "<DeviceManager>" & vbCrLf
                Fil = Fil & vbTab & vbTab & vbTab & vbTab & "<indicatorList>" & vbCrLf
                Fil = Fil & vbTab & vbTab & vbTab & vbTab & vbTab & "<LEDList>" & vbCrLf
                Fil = Fil & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "<LED LEDcolors=""monocolor"" />" & vbCrLf
                Fil = Fil & vbTab & vbTab & vbTab & vbTab & vbTab & "</LEDList>" & vbCrLf
                Fil = Fil & vbTab & vbTab & vbTab & vbTab & "</indicatorList>" & vbCrLf
                Fil = Fil & vbTab & vbTab & vbTab & "</DeviceManager>" & vbCrLf
                ' ApplicationProcess is opened here and closed at the start of part 2, after the
                ' parameterList that this part fills.
                Fil = Fil & vbTab & vbTab & vbTab & "<ApplicationProcess>" & vbCrLf

                ' Index gets one entry per run of equal indexes, written at the run's first
                ' position in the sorted IndexList, so it has 301 slots for those positions.
                Dim Index(300) As String
                Dim val(300) As String
                Dim dat(7, 160) As String
                ' IndexList has one slot per CAN object. Slots not yet filled are Nothing, and the
                ' sort below relies on that to find the end of the filled part.
                Dim IndexList(ParameterLibrary.CAN_OBJECTS.Length - 1) As String

                Dim it As Integer = 0
                ' Each object's hex index is placed at position it and then swapped through
                ' positions 0 to it. Whenever the held value is smaller than the one at i, they
                ' trade places, which inserts it into the already sorted prefix. Example: prefix
                ' "1000","6040" and new "1018" becomes "1000","1018","6040".
                For Each Objek In ParameterLibrary.CAN_OBJECTS
                    IndexList(it) = Hex(Objek.Index)
                    For i = 0 To ParameterLibrary.CAN_OBJECTS.Length - 1

                        ' The first unfilled slot is i = it + 1, so each pass only visits the
                        ' filled prefix plus the new element.
                        If IndexList(i) = Nothing Then
                            Exit For
                        End If
                        ' Hex strings are compared as text, not as numbers. Because of that,
                        ' "1000" sorts before "FF", while indexes of equal length keep numeric
                        ' order.
                        If IndexList(it) < IndexList(i) Then
                            Dim t, t1 As String
                            t = IndexList(i)
                            t1 = IndexList(it)
                            IndexList(i) = t1
                            IndexList(it) = t
                        End If
                    Next
                    it += 1
                Next
                '''2nd step rerun list to increment for Subitems
                For idx = 0 To IndexList.Length - 1
                    ' Counts how many following entries repeat IndexList(idx). Example:
                    ' "0","0","1000","1018","1018","1018" gives Index(0)="0,1", Index(2)="1000,0"
                    ' and Index(3)="1018,2", and the other slots stay Nothing.
                    it = idx
                    Dim val1 = 0
                    Do
                        ' Past the end of IndexList counts as another index, so the last run is
                        ' recorded too.
                        If it < IndexList.Length AndAlso IndexList(idx) = IndexList(it) Then
                            val1 += 1
                            it += 1
                        Else
                            Index(idx) = IndexList(idx) & "," & val1 - 1
                            ' Changing the For counter inside the body is allowed in VB. Next then
                            ' adds 1, so the loop lands on the first entry of the next run instead
                            ' of counting a run twice.
                            idx += (val1 - 1)
                            Exit Do
                        End If
                    Loop
                Next

                Dim str, snd As String
                str = "" : snd = ""
                Dim x, x1 As Integer
                x = 0 : x1 = 0

                'reform list
                For Each Objek In Index
                    ' Shifts the filled run entries to the front in order. VB treats "" as equal
                    ' to Nothing here, so an empty string would also be dropped.
                    If Objek <> Nothing Then
                        Index(x1) = Objek
                        x1 += 1
                    Else
                    End If
                Next
                ' Trims Index to the number of runs. If there were none, x1 is 0 and the array
                ' becomes empty.
                ReDim Preserve Index(x1 - 1)

                x = 1 : x1 = 0
                ' This expands Index(1) up to the last distinct index. Index(0) is not expanded:
                ' Hex turns index 0, the objects with no CANopen object, into "0", which sorts
                ' first.
                Do Until x = Index.Length
                    Dim strval(2) As String
                    ' Only the index part, snd, is used below. The count in str is overwritten
                    ' before it is read again.
                    strval = Split(Index(x), ",", 2, CompareMethod.Text)
                    snd = strval(0)
                    str = strval(1)
                    For Each Objek In ParameterLibrary.CAN_OBJECTS
                        If snd = Hex(Objek.Index) Then
                            ' Subindexes are stored as decimal text. Within one index they follow
                            ' the order of CAN_OBJECTS, not sorted order, and val has 301 slots
                            ' for all expanded entries.
                            val(x1) = snd & "," & Objek.SubIndex
                            x1 += 1
                        End If
                    Next
                    x += 1
                Loop
                'reform list
                x1 = 0
                ' val is already contiguous, so this pass mainly serves the ReDim below, which
                ' cuts off the unused Nothing slots.
                For Each Objek In val
                    If Objek <> Nothing Then
                        val(x1) = Objek
                        x1 += 1
                    Else
                    End If
                Next
                ReDim Preserve val(x1 - 1)

                Fil = Fil & vbTab & vbTab & vbTab & vbTab & "<parameterList>" & vbCrLf
                Dim obt(2) As String
                Dim land(2), bef(2), sync(2) As String

                x = 0
                ' For each entry, bef is the previous entry and land is the next one. The missing
                ' neighbour at either end is "0","0", and the branches below use these neighbours
                ' to tell the first, middle, last and lone subentries of an index apart.
                For Each Obj In val
                    obt = Split(val(x), ",", 2, CompareMethod.Text)
                    If x = 0 Then
                        land = Split(val(x + 1), ",", 2, CompareMethod.Text)
                        bef(0) = "0" : bef(1) = "0"
                    ElseIf x = val.Length - 1 Then
                        bef = Split(val(x - 1), ",", 2, CompareMethod.Text)
                        land(0) = "0" : land(1) = "0"
                    Else
                        bef = Split(val(x - 1), ",", 2, CompareMethod.Text)
                        land = Split(val(x + 1), ",", 2, CompareMethod.Text)
                    End If
                    snd = obt(0)
                    str = obt(1)
                    ' sync holds the next entry (index, subindex) and ty1/ty hold the previous
                    ' one. Only the index parts decide the branch.
                    sync(0) = land(0)
                    sync(1) = land(1)
                    Dim ty1, ty As String
                    ty1 = bef(0)
                    ty = bef(1)
                    ' Padding to two characters turns subindex 5 into "05", whose number the
                    ' match below compares with the subindex. The padded value is also the
                    ' suffix of the uniqueID.
                    If str.Length = 1 Then str = "0" & str
                    If sync(1).Length = 1 Then sync(1) = "0" & sync(1)
                    ' The numeric 0 is concatenated as text here, giving the same "0" prefix as
                    ' the two lines above.
                    If ty.Length = 1 Then ty = 0 & ty
                    For Each Objek In ParameterLibrary.CAN_OBJECTS
                        ' Only the first CAN object with this index and subindex is written,
                        ' because each complete branch ends with Exit For.
                        If snd = Hex(Objek.Index) And CInt(str) = Objek.SubIndex Then
                            ' This is the first subentry of an index that has more: the next entry
                            ' has the same index and the previous one does not. Example: "1018,0"
                            ' followed by "1018,1" writes UID_PARAM_1018 and then
                            ' UID_PARAM_101800.
                            If snd <> ty1 And snd = sync(0) Then
                                ' This extra parameter holds only the bare index ID, with an empty
                                ' label and an empty default. The subentry's own parameter with
                                ' its value follows it.
                                Fil = Fil & vbTab & vbTab & vbTab & vbTab & vbTab & "<parameter uniqueID=""UID_PARAM_" & snd & """ access=""" & AccessType(Objek.Register) & """" & ">" & vbCrLf
                                Fil = Fil & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "<label lang=""en""></label>" & vbCrLf
                                Fil = Fil & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "<description lang=""en"" />" & vbCrLf
                                Fil = Fil & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "<denotation>" & vbCrLf
                                Fil = Fil & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "<label lang=""en"" />" & vbCrLf
                                Fil = Fil & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "</denotation>" & vbCrLf
                                Fil = Fil & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "<defaultValue value=""" & "" & """ />" & vbCrLf
                                Fil = Fil & vbTab & vbTab & vbTab & vbTab & vbTab & "</parameter>" & vbCrLf
                                Fil = Fil & vbTab & vbTab & vbTab & vbTab & vbTab & "<parameter uniqueID=""UID_PARAM_" & snd & str & """ access=""" & AccessType(Objek.Register) & """" & ">" & vbCrLf
                                Fil = Fil & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "<label lang=""en"">" & Objek.Name & "</label>" & vbCrLf
                                Fil = Fil & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "<description lang=""en"" />" & vbCrLf
                                Fil = Fil & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "<denotation>" & vbCrLf
                                Fil = Fil & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "<label lang=""en"" />" & vbCrLf
                                Fil = Fil & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "</denotation>" & vbCrLf
                                Dim dats As String = ""
                                If Objek.Mode = "Norm" Then
                                    Try
                                        ' SearchObj finds the control by the object's control
                                        ' name. GetValue is late-bound on the returned Object, and
                                        ' it is read only if a textbox pane with that name is
                                        ' found.
                                        Dim Sarur As Object = Form1.SearchObj(Objek.control, Nothing)
                                        For i = 1 To Form1.TextboxParametersPanes.Length
                                            If Objek.control = Form1.TextboxParametersPanes(i).Name Then
                                                dats = Sarur.GetValue
                                                Exit For
                                            Else
                                            End If
                                        Next
                                        ' A value whose first character is not 0 to 9 or A to F is
                                        ' written as 0. Example: "-5" becomes 0, while "1A" is
                                        ' written as is. An empty dats makes dats(0) throw, and
                                        ' the Catch also writes 0.
                                        If dats(0) <> "0" And dats(0) <> "1" And dats(0) <> "2" And dats(0) <> "3" And dats(0) <> "4" And dats(0) <> "5" And dats(0) <> "6" And dats(0) <> "7" And dats(0) <> "8" And dats(0) <> "9" And dats(0) <> "A" And dats(0) <> "B" And dats(0) <> "C" And dats(0) <> "D" And dats(0) <> "E" And dats(0) <> "F" Then
                                            Fil = Fil & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "<defaultValue value=""" & "0" & """ />" & vbCrLf
                                        Else
                                            Fil = Fil & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "<defaultValue value=""" & dats & """ />" & vbCrLf
                                        End If
                                    Catch ex As Exception
                                        Fil = Fil & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "<defaultValue value=""" & "0" & """ />" & vbCrLf
                                    End Try
                                    Fil = Fil & vbTab & vbTab & vbTab & vbTab & vbTab & "</parameter>" & vbCrLf
                                    Exit For
                                ElseIf Objek.Mode = "Combo" Then
                                    ' Combo values come from SendComboValue on the matching combo
                                    ' pane. This branch has no Try, so an exception in the lookup
                                    ' or in Hex leaves XDDformat.
                                    Dim Sarur As Object = Form1.SearchObj(Objek.control, Nothing)
                                    For i = 1 To Form1.ComboParametersPanes.Length
                                        If Objek.control = Form1.ComboParametersPanes(i).Name Then
                                            dats = Sarur.SendComboValue
                                            Exit For
                                        End If
                                    Next
                                    If dats = "" Then dats = "0"
                                    ' Hex converts the numeric text to hexadecimal, for example
                                    ' "10" becomes "A", and an empty value has already been
                                    ' replaced by "0".
                                    dats = Hex(dats)
                                    Fil = Fil & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "<defaultValue value=""" & dats & """ />" & vbCrLf
                                    Fil = Fil & vbTab & vbTab & vbTab & vbTab & vbTab & "</parameter>" & vbCrLf
                                    Exit For
                                ElseIf Objek.Mode = "Coil" Then
                                    Dim Sarur As Object = Form1.SearchObj(Objek.control, Nothing)
                                    For i = 1 To Form1.CoilParametersPanes.Length
                                        If Objek.control = Form1.CoilParametersPanes(i).Name Then
                                            ' Coil values are written exactly as GetValue returns
                                            ' them. If no coil pane matches, dats stays "" and the
                                            ' default attribute is empty.
                                            dats = Sarur.GetValue
                                            Exit For
                                        End If
                                    Next
                                    Fil = Fil & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "<defaultValue value=""" & dats & """ />" & vbCrLf
                                    Fil = Fil & vbTab & vbTab & vbTab & vbTab & vbTab & "</parameter>" & vbCrLf
                                    Exit For
                                Else
                                End If

                            ElseIf snd <> ty1 And snd <> sync(0) Then
                                ' This index has only this one entry, since neither neighbour
                                ' shares it. It is written once, under the bare index ID with no
                                ' subindex suffix. Example: a lone "6040,0" becomes
                                ' UID_PARAM_6040.
                                Fil = Fil & vbTab & vbTab & vbTab & vbTab & vbTab & "<parameter uniqueID=""UID_PARAM_" & snd & """ access=""" & AccessType(Objek.Register) & """" & ">" & vbCrLf
                                Fil = Fil & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "<label lang=""en"">" & Objek.Name & "</label>" & vbCrLf
                                Fil = Fil & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "<description lang=""en"" />" & vbCrLf
                                Fil = Fil & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "<denotation>" & vbCrLf
                                Fil = Fil & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "<label lang=""en"" />" & vbCrLf
                                Fil = Fil & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "</denotation>" & vbCrLf
                                Dim dats As String = ""
                                If Objek.Mode = "Norm" Then
                                    Try
                                        Dim Sarur As Object = Form1.SearchObj(Objek.control, Nothing)
                                        For i = 1 To Form1.TextboxParametersPanes.Length
                                            If Objek.control = Form1.TextboxParametersPanes(i).Name Then
                                                dats = Sarur.GetValue
                                                Exit For
                                            Else
                                            End If
                                        Next
                                        ' This is the same first-character test as in the first
                                        ' branch, written in positive form, with the same result
                                        ' for each value.
                                        If dats(0) = "0" Or dats(0) = "1" Or dats(0) = "2" Or dats(0) = "3" Or dats(0) = "4" Or dats(0) = "5" Or dats(0) = "6" Or dats(0) = "7" Or dats(0) = "8" Or dats(0) = "9" Or dats(0) = "A" Or dats(0) = "B" Or dats(0) = "C" Or dats(0) = "D" Or dats(0) = "E" Or dats(0) = "F" Then
                                            Fil = Fil & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "<defaultValue value=""" & dats & """ />" & vbCrLf
                                        Else
                                            Fil = Fil & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "<defaultValue value=""" & "0" & """ />" & vbCrLf
                                        End If

                                    Catch ex As Exception
                                        Fil = Fil & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "<defaultValue value=""" & "0" & """ />" & vbCrLf
                                    End Try
                                    Fil = Fil & vbTab & vbTab & vbTab & vbTab & vbTab & "</parameter>" & vbCrLf
                                    Exit For
                                ElseIf Objek.Mode = "Combo" Then
                                    Dim Sarur As Object = Form1.SearchObj(Objek.control, Nothing)
                                    For i = 1 To Form1.ComboParametersPanes.Length
                                        If Objek.control = Form1.ComboParametersPanes(i).Name Then
                                            dats = Sarur.SendComboValue
                                            Exit For
                                        End If
                                    Next
                                    If dats = "" Then dats = "0"
                                    dats = Hex(dats)
                                    Fil = Fil & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "<defaultValue value=""" & dats & """ />" & vbCrLf
                                    Fil = Fil & vbTab & vbTab & vbTab & vbTab & vbTab & "</parameter>" & vbCrLf
                                    Exit For
                                ElseIf Objek.Mode = "Coil" Then
                                    Dim Sarur As Object = Form1.SearchObj(Objek.control, Nothing)
                                    For i = 1 To Form1.CoilParametersPanes.Length
                                        If Objek.control = Form1.CoilParametersPanes(i).Name Then
                                            dats = Sarur.GetValue
                                            Exit For
                                        End If
                                    Next
                                    Fil = Fil & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "<defaultValue value=""" & dats & """ />" & vbCrLf
                                    Fil = Fil & vbTab & vbTab & vbTab & vbTab & vbTab & "</parameter>" & vbCrLf
                                    Exit For
                                Else
                                End If

                            ElseIf snd = ty1 Then
                                ' This branch handles a later subentry, with the same index
                                ' before it, and writes only UID_PARAM_<index><sub>.
                                Fil = Fil & vbTab & vbTab & vbTab & vbTab & vbTab & "<parameter uniqueID=""UID_PARAM_" & snd & str & """ access=""" & AccessType(Objek.Register) & """" & ">" & vbCrLf
                                Fil = Fil & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "<label lang=""en"">" & Objek.Name & "</label>" & vbCrLf
                                Fil = Fil & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "<description lang=""en"" />" & vbCrLf
                                Fil = Fil & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "<denotation>" & vbCrLf
                                Fil = Fil & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "<label lang=""en"" />" & vbCrLf
                                Fil = Fil & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "</denotation>" & vbCrLf
                                Dim dats As String = ""
                                If Objek.Mode = "Norm" Then
                                    Try
                                        Dim Sarur As Object = Form1.SearchObj(Objek.control, Nothing)
                                        For i = 1 To Form1.TextboxParametersPanes.Length
                                            If Objek.control = Form1.TextboxParametersPanes(i).Name Then
                                                dats = Sarur.GetValue
                                                Exit For
                                            Else
                                            End If
                                        Next
                                        If dats(0) = "0" Or dats(0) = "1" Or dats(0) = "2" Or dats(0) = "3" Or dats(0) = "4" Or dats(0) = "5" Or dats(0) = "6" Or dats(0) = "7" Or dats(0) = "8" Or dats(0) = "9" Or dats(0) = "A" Or dats(0) = "B" Or dats(0) = "C" Or dats(0) = "D" Or dats(0) = "E" Or dats(0) = "F" Then
                                            Fil = Fil & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "<defaultValue value=""" & dats & """ />" & vbCrLf
                                        Else
                                            Fil = Fil & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "<defaultValue value=""" & "0" & """ />" & vbCrLf
                                        End If

                                    Catch ex As Exception
                                        Fil = Fil & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "<defaultValue value=""" & "0" & """ />" & vbCrLf
                                    End Try
                                    Fil = Fil & vbTab & vbTab & vbTab & vbTab & vbTab & "</parameter>" & vbCrLf
                                    Exit For
                                ElseIf Objek.Mode = "Combo" Then
                                    Dim Sarur As Object = Form1.SearchObj(Objek.control, Nothing)
                                    For i = 1 To Form1.ComboParametersPanes.Length
                                        If Objek.control = Form1.ComboParametersPanes(i).Name Then
                                            dats = Sarur.SendComboValue
                                            Exit For
                                        End If
                                    Next
                                    If dats = "" Then dats = "0"
                                    dats = Hex(dats)
                                    Fil = Fil & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "<defaultValue value=""" & dats & """ />" & vbCrLf
                                    Fil = Fil & vbTab & vbTab & vbTab & vbTab & vbTab & "</parameter>" & vbCrLf
                                    Exit For
                                ElseIf Objek.Mode = "Coil" Then
                                    Dim Sarur As Object = Form1.SearchObj(Objek.control, Nothing)
                                    For i = 1 To Form1.CoilParametersPanes.Length
                                        If Objek.control = Form1.CoilParametersPanes(i).Name Then
                                            dats = Sarur.GetValue
                                            Exit For
                                        End If
                                    Next
                                    Fil = Fil & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "<defaultValue value=""" & dats & """ />" & vbCrLf
                                    Fil = Fil & vbTab & vbTab & vbTab & vbTab & vbTab & "</parameter>" & vbCrLf
                                    Exit For
                                Else
                                End If

                            End If
                        End If
                    Next

                    x += 1
                Next
            Case 2
                ' Part 2 closes the parameterList, ApplicationProcess, ProfileBody and profile
                ' that part 1 opened.
                Fil = Fil & vbTab & vbTab & vbTab & vbTab & "</parameterList>" & vbCrLf
                Fil = Fil & vbTab & vbTab & vbTab & " </ApplicationProcess>" & vbCrLf
                Fil = Fil & vbTab & vbTab & "</ProfileBody>" & vbCrLf
                Fil = Fil & vbTab & "</ISO15745Profile>" & vbCrLf
                ' A second ISO15745Profile begins here, for the communication network. Its
                ' ProfileBody is left open for part 3 to fill and close.
                Fil = Fil & vbTab & "<ISO15745Profile>" & vbCrLf
                Fil = Fil & vbTab & vbTab & "<ProfileHeader>" & vbCrLf
                Fil = Fil & vbTab & vbTab & vbTab & "<ProfileIdentification>CAN comm net profile</ProfileIdentification>" & vbCrLf
                Fil = Fil & vbTab & vbTab & vbTab & "<ProfileRevision>1</ProfileRevision>" & vbCrLf
                Fil = Fil & vbTab & vbTab & vbTab & "<ProfileName />" & vbCrLf
                Fil = Fil & vbTab & vbTab & vbTab & "<ProfileSource />" & vbCrLf
                Fil = Fil & vbTab & vbTab & vbTab & "<ProfileClassID>CommunicationNetwork</ProfileClassID>" & vbCrLf
                Fil = Fil & vbTab & vbTab & vbTab & "<ISO15745Reference>" & vbCrLf
                Fil = Fil & vbTab & vbTab & vbTab & vbTab & "<ISO15745Part>1</ISO15745Part>" & vbCrLf
                Fil = Fil & vbTab & vbTab & vbTab & vbTab & "<ISO15745Edition>1</ISO15745Edition>" & vbCrLf
                Fil = Fil & vbTab & vbTab & vbTab & vbTab & "<ProfileTechnology>CANopen</ProfileTechnology>" & vbCrLf
                Fil = Fil & vbTab & vbTab & vbTab & "</ISO15745Reference>" & vbCrLf
                Fil = Fil & vbTab & vbTab & "</ProfileHeader>" & vbCrLf
                ' As in part 1, these file attributes are fixed literal text with empty name,
                ' creator and modifier.
                Fil = Fil & vbTab & vbTab & "<ProfileBody xsi:type=""ProfileBody_CommunicationNetwork_CANopen"" formatName=""CANopen"" formatVersion=""1.0"" fileName=""" & "" & """ fileCreator=""" & "" & """ fileCreationDate=""2021-04-08"" fileCreationTime=""16:04"" fileModificationDate=""2021-12-10"" fileModificationTime=""16:04"" fileModifiedBy=""" & "" & """ fileVersion=""0"" supportedLanguages=""en"">" & vbCrLf

            Case 3
                ' Part 3 lists the object dictionary, then writes fixed transport and network
                ' sections and closes everything still open.
                Fil = Fil & vbTab & "<ApplicationLayers>" & vbCrLf & "<CANopenObjectList>" & vbCrLf & vbTab
                ' space is True while a CANopenObject with more than one subentry is open and has
                ' not been closed yet.
                Dim space As Boolean = False
                Dim val(300) As String
                ' idx does the job Index does in part 1 and has 261 slots for run start positions.
                Dim idx(260) As String
                Dim dat(7, 160) As String
                Dim IndexList(ParameterLibrary.CAN_OBJECTS.Length - 1) As String

                Dim it As Integer = 0
                ' This is the same insertion sort by hex text as in part 1, and it gives the same
                ' order.
                For Each Objek In ParameterLibrary.CAN_OBJECTS
                    IndexList(it) = Hex(Objek.Index)
                    For i = 0 To ParameterLibrary.CAN_OBJECTS.Length - 1

                        If IndexList(i) = Nothing Then
                            Exit For
                        End If
                        If IndexList(it) < IndexList(i) Then
                            Dim t, t1 As String
                            t = IndexList(i)
                            t1 = IndexList(it)
                            IndexList(i) = t1
                            IndexList(it) = t
                        End If
                    Next
                    it += 1
                Next
                '''2nd step rerun list to increment for Subitems
                For n = 0 To IndexList.Length - 1
                    it = n
                    Dim val1 = 0
                    Do
                        If it < IndexList.Length AndAlso IndexList(n) = IndexList(it) Then
                            val1 += 1
                            it += 1
                        Else
                            idx(n) = IndexList(n) & "," & val1 - 1
                            n += (val1 - 1)
                            Exit Do
                        End If
                    Loop
                Next

                Dim str, snd As String
                str = "" : snd = ""
                Dim x, x1 As Integer
                x = 0 : x1 = 0

                'reform list
                For Each Objek In idx
                    If Objek <> Nothing Then
                        idx(x1) = Objek
                        x1 += 1
                    Else
                    End If
                Next
                ReDim Preserve idx(x1 - 1)

                x = 1 : x1 = 0
                ' As in part 1, idx(0), the index 0 group, is not expanded.
                Do Until x = idx.Length
                    Dim strval(2) As String
                    strval = Split(idx(x), ",", 2, CompareMethod.Text)
                    snd = strval(0)
                    str = strval(1)
                    For Each Objek In ParameterLibrary.CAN_OBJECTS
                        If snd = Hex(Objek.Index) Then
                            ' Unlike part 1, the subindex is stored as hex text, so it can be
                            ' compared below with Hex(SubIndex) and written after "0x".
                            val(x1) = snd & "," & Hex(Objek.SubIndex)
                            x1 += 1
                        End If
                    Next
                    x += 1
                Loop
                'reform list
                x1 = 0
                For Each Objek In val
                    If Objek <> Nothing Then
                        val(x1) = Objek
                        x1 += 1
                    Else
                    End If
                Next
                ' If nothing was expanded, val becomes empty and the loop below writes no objects.
                ReDim Preserve val(x1 - 1)

                Dim obt(2) As String
                Dim land(2) As String
                Dim sync, sync1 As String
                x = 0
                ' OneTime asks for the current object to be closed after this entry has been
                ' handled.
                Dim OneTime As Boolean = False
                ' Each step reads the entry after it, and the last entry gets "0,0" as its next
                ' entry, as in part 1.
                For cnt = 0 To val.Length - 1
                    obt = Split(val(x), ",", 2, CompareMethod.Text)
                    land = Split(If(x + 1 < val.Length, val(x + 1), "0,0"), ",", 2, CompareMethod.Text)
                    sync = land(0)
                    sync1 = land(1)
                    snd = obt(0)
                    str = obt(1)
                    For Each Objek1 In ParameterLibrary.CAN_OBJECTS
                        ' val holds the subindex as hex text, as it is matched here.
                        If snd = Hex(Objek1.Index) And str = Hex(Objek1.SubIndex) Then
                            ' The next entry has the same index but a different subindex, so the
                            ' object stays open after this entry. Example:
                            ' "1018,0","1018,1","1018,2","6040,0" opens 1018 with 0x00, adds 0x01,
                            ' adds and closes with 0x02, then writes 6040 as a single object.
                            If snd = sync And str <> sync1 Then
                                If space = True Then
                                    If str.Length = 1 Then str = 0 & str
                                    ' When an object is already open and this entry is subindex 0,
                                    ' a new CANopenObject opening is written before its first
                                    ' subobject.
                                    If str = "00" Or str = "0" Then
                                        Fil = Fil & vbTab & "<CANopenObject index=" & """" & snd & """" & " name=""" & Objek1.Edsname & """" & ">" & vbCrLf
                                    End If
                                    ' The index attribute is the bare hex text, while the subIndex
                                    ' attribute carries a "0x" prefix and at least two digits, for
                                    ' example "0x0A".
                                    Fil = Fil & vbTab & vbTab & "<CANopenSubObject subIndex=" & """" & "0x" & str & """" & " name=""" & Objek1.Edsname & """" & " dataType=" & """" & DatatypeColl(Objek1.Type) & """" & " access=" & """" & AccessType(Objek1.Register) & """" & " default=" & """" & ValTypeSelect(snd, str, Objek1.Type) & """" & " />" & vbCrLf
                                    Exit For
                                End If
                                If str.Length = 1 Then str = 0 & str
                                ' This opens the object for the first of several subentries.
                                ' Setting space makes the following subentries skip the opening
                                ' tag.
                                Fil = Fil & vbTab & "<CANopenObject index=" & """" & snd & """" & " name=""" & Objek1.Edsname & """" & ">" & vbCrLf
                                Fil = Fil & vbTab & vbTab & "<CANopenSubObject subIndex=" & """" & "0x" & str & """" & " name=""" & Objek1.Edsname & """" & " dataType=" & """" & DatatypeColl(Objek1.Type) & """" & " access=" & """" & AccessType(Objek1.Register) & """" & " default=" & """" & ValTypeSelect(snd, str, Objek1.Type) & """" & " />" & vbCrLf
                                space = True
                                Exit For
                            ElseIf snd = sync Then
                                Exit For
                            Else

                                ' This is the last subentry of an open object. It is added without
                                ' a new opening tag, and the close is requested through OneTime.
                                If space = True Then
                                    If str.Length = 1 Then str = 0 & str
                                    Fil = Fil & vbTab & vbTab & "<CANopenSubObject subIndex=" & """" & "0x" & str & """" & " name=""" & Objek1.Edsname & """" & " dataType=" & """" & DatatypeColl(Objek1.Type) & """" & " access=" & """" & AccessType(Objek1.Register) & """" & " default=" & """" & ValTypeSelect(snd, str, Objek1.Type) & """" & " />" & vbCrLf
                                    space = False
                                    OneTime = True
                                    Exit For
                                End If
                                ' This index has a single subentry here, so its object is opened,
                                ' filled and closed at once.
                                If str.Length = 1 Then str = 0 & str
                                Fil = Fil & vbTab & "<CANopenObject index=" & """" & snd & """" & " name=""" & Objek1.Edsname & """" & ">" & vbCrLf
                                Fil = Fil & vbTab & vbTab & "<CANopenSubObject subIndex=" & """" & "0x" & str & """" & " name=""" & Objek1.Edsname & """" & " dataType=" & """" & DatatypeColl(Objek1.Type) & """" & " access=" & """" & AccessType(Objek1.Register) & """" & " default=" & """" & ValTypeSelect(snd, str, Objek1.Type) & """" & " />" & vbCrLf
                                OneTime = True
                                Exit For

                            End If

                        End If
                    Next
                    ' The close is written after the inner loop, so an entry that matches no CAN
                    ' object leaves the open state unchanged.
                    If OneTime = True Then
                        Fil = Fil & vbTab & "</CANopenObject>" & vbCrLf
                        OneTime = False
                    End If
                    x += 1
                Next
                ' An object the loop left open is closed here.
                If space = True Then Fil = Fil & vbTab & "</CANopenObject>" & vbCrLf
                Fil = Fil & vbTab & "</CANopenObjectList>" & vbCrLf
                Fil = Fil & vbTab & "<dummyUsage>" & vbCrLf
                ' The dummyUsage entries are fixed text.
                Fil = Fil & vbTab & vbTab & "<dummy entry=""Dummy0001=0"" />" & vbCrLf
                Fil = Fil & vbTab & vbTab & "<dummy entry=""Dummy0002=1"" />" & vbCrLf
                Fil = Fil & vbTab & vbTab & "<dummy entry=""Dummy0003=1"" />" & vbCrLf
                Fil = Fil & vbTab & vbTab & "<dummy entry=""Dummy0004=1"" />" & vbCrLf
                Fil = Fil & vbTab & vbTab & "<dummy entry=""Dummy0005=1"" />" & vbCrLf
                Fil = Fil & vbTab & vbTab & "<dummy entry=""Dummy0006=1"" />" & vbCrLf
                Fil = Fil & vbTab & vbTab & "<dummy entry=""Dummy0007=1"" />" & vbCrLf
                Fil = Fil & vbTab & "</dummyUsage>" & vbCrLf
                Fil = Fil & vbTab & "</ApplicationLayers>" & vbCrLf
                Fil = Fil & vbTab & "<TransportLayers>" & vbCrLf
                Fil = Fil & vbTab & vbTab & "<PhysicalLayer>" & vbCrLf
                Fil = Fil & vbTab & vbTab & vbTab & "<baudRate>" & vbCrLf
                ' The supported baud rates are a fixed list.
                Fil = Fil & vbTab & vbTab & vbTab & vbTab & "<supportedBaudRate value=""20 Kbps"" />" & vbCrLf
                Fil = Fil & vbTab & vbTab & vbTab & vbTab & "<supportedBaudRate value=""50 Kbps"" />" & vbCrLf
                Fil = Fil & vbTab & vbTab & vbTab & vbTab & "<supportedBaudRate value=""125 Kbps"" />" & vbCrLf
                Fil = Fil & vbTab & vbTab & vbTab & vbTab & "<supportedBaudRate value=""250 Kbps"" />" & vbCrLf
                Fil = Fil & vbTab & vbTab & vbTab & vbTab & "<supportedBaudRate value=""500 Kbps"" />" & vbCrLf
                Fil = Fil & vbTab & vbTab & vbTab & vbTab & "<supportedBaudRate value=""1000 Kbps"" />" & vbCrLf
                Fil = Fil & vbTab & vbTab & vbTab & "</baudRate>" & vbCrLf
                Fil = Fil & vbTab & vbTab & "</PhysicalLayer>" & vbCrLf
                Fil = Fil & vbTab & "</TransportLayers>" & vbCrLf
                Fil = Fil & vbTab & "<NetworkManagement>" & vbCrLf
                ' The PDO counts, granularity and commissioning values are fixed, not taken from
                ' CAN_OBJECTS.
                Fil = Fil & vbTab & vbTab & "<CANopenGeneralFeatures granularity=""8"" nrOfRxPDO=""4"" nrOfTxPDO=""4"" />" & vbCrLf
                Fil = Fil & vbTab & vbTab & "<CANopenMasterFeatures bootUpMaster=""true"" />" & vbCrLf
                Fil = Fil & vbTab & vbTab & "<deviceCommissioning nodeID=""0"" actualBaudRate=""0"" networkNumber=""0"" CANopenManager=""false"" />" & vbCrLf
                Fil = Fil & vbTab & "</NetworkManagement>" & vbCrLf
                Fil = Fil & vbTab & "</ProfileBody>" & vbCrLf
                Fil = Fil & vbTab & "</ISO15745Profile>" & vbCrLf
                ' This closes the root container that part 1 opened.
                Fil = Fil & "</ISO15745ProfileContainer>" & vbCrLf
        End Select
        ' Return gives back only this part's text, and the caller concatenates the parts in order.
        Return Fil
    End Function

End Module
