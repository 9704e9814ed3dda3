''' <summary>
''' A user control that shows one named parameter with a value box and a read button. When its name
''' label changes, the text is reformatted and split over one or two lines, with the second label
''' shown only when needed. Values set through Value are cut to at most six characters after the
''' decimal comma before they reach the box. Each change to the box is copied, according to the name
''' of the box's container, to another parameter found through Form1.SearchObj, to a ControlPanel
''' field, or to eight digital-input panes. Pressing Enter sends the box text as a write through
''' DataManagement.OneObjSender, and the button sends a read request once Form1.PSW_AlreadySetted is
''' True.
''' </summary>
Public Class TextboxParameter
    ''' <summary>
    ''' Holds the label's position from before its first two-line layout, so that position can be
    ''' restored when a later name fits on one line; it stays Nothing until a name first wraps.
    ''' </summary>
    Private NameVisualSingleLocation As Point? = Nothing
    Private Sub ParameterNameVisualNameChange(sender As Object, e As EventArgs) Handles ParameterNameVisual.TextChanged
        ' The handler detaches itself because it sets ParameterNameVisual.Text below, which would
        ' raise TextChanged again and re-enter; it is attached again as the last step.
        RemoveHandler ParameterNameVisual.TextChanged, AddressOf ParameterNameVisualNameChange

        Dim input As String = ParameterNameVisual.Text
        Dim name1 As String = ""
        Dim name2 As String = ""
        ' Only the first character is upper-cased and the rest lower-cased, so "MOTOR KP" becomes
        ' "Motor kp". A leading "kp" therefore becomes "Kp" and is not matched by the word checks
        ' below.
        input = UCase(Mid(input, 1, 1)) + LCase(Mid(input, 2))
        ' Splitting on single spaces means two spaces in a row give an empty word, which still
        ' gets a joining space below.
        Dim inp As String() = Split(input, " ")
        ' i is the running count of word characters, not counting the joining spaces. j is the
        ' index of the current word.
        Dim i As Integer = 0
        Dim j As Integer = 0

        For Each sub1 As String In inp
            If sub1 = "ki" Then
                sub1 = "KI"
            ElseIf sub1 = "kd" Then
                sub1 = "KD"
            ElseIf sub1 = "kp" Then
                sub1 = "KP"
            ElseIf sub1 = "id" Then
                sub1 = "ID"
            Else
                ' The abbreviations apply only from the third word on. "revolution" stays whole
                ' when it is the fourth word (j = 3).
                If j > 1 Then
                    If sub1 = "resolution" Then
                        sub1 = "res."
                    ElseIf sub1 = "revolution" Then
                        If j <> 3 Then
                            sub1 = "rev."
                        End If
                    ElseIf sub1 = "second" Then
                        sub1 = "sec."
                    ElseIf sub1 = "zero" Then
                        sub1 = "0"
                    ElseIf sub1 = "incremental" Then
                        sub1 = "increm."
                    ElseIf sub1 = "value1" Then
                        sub1 = "value 1"
                    ElseIf sub1 = "value2" Then
                        sub1 = "value 2"
                    End If
                End If
            End If
            ' Because the spaces are not counted, line one can show more than 16 characters. For
            ' "Motor rated speed", i runs 5, 10, 15, so all three words stay on line one, 17
            ' characters long. Once a word pushes i past 16, that word and every later one go to
            ' line two, because i only grows.
            i = i + sub1.Length
            If i <= 16 Then
                If name1 = vbNullString Then
                    name1 = sub1
                Else
                    name1 = name1 + " " + sub1
                End If
            Else
                If name2 = vbNullString Then
                    name2 = sub1
                Else
                    name2 = name2 + " " + sub1
                End If
            End If
            j = j + 1
        Next
        If name2 = vbNullString Then
            ParameterNameVisual.Text = name1
            ParameterNameVisualH.Visible = False
            ' This restores the single-line position saved on the first wrap. Without it the label
            ' would stay at (3,1).
            If NameVisualSingleLocation.HasValue Then
                ParameterNameVisual.Location = NameVisualSingleLocation.Value
            End If
        Else
            ' The location is saved only once, so later wraps do not overwrite it with the fixed
            ' (3,1) set below.
            If Not NameVisualSingleLocation.HasValue Then
                NameVisualSingleLocation = ParameterNameVisual.Location
            End If
            ParameterNameVisual.Text = name1
            ParameterNameVisualH.Text = name2
            ParameterNameVisual.Location = New Point(3, 1)
            ParameterNameVisualH.Location = New Point(3, 17)
            ParameterNameVisualH.Visible = True
        End If
        AddHandler ParameterNameVisual.TextChanged, AddressOf ParameterNameVisualNameChange
    End Sub
    ''' <summary>
    ''' The function has no As clause, so it returns Object. It takes a number that uses a comma as
    ''' its decimal mark. It keeps everything up to the comma, then at most six characters after it,
    ''' stopping at "E", and then appends the exponent. For example, "1,23456789E-05" becomes
    ''' "1,234567E-05". Only an upper-case "E" is recognised.
    ''' </summary>
    Function StringControlLengthNumeric(ByVal Value As String)
        Dim NewValue As String = ""
        Dim exponent As String = ""
        Dim divValue As String() = New String(1) {}

        If Value = "-" Then
            NewValue = "-"
        ElseIf Value.IndexOf(",") > 0 Then
            Dim indexpoint As Integer = Value.IndexOf(",")
            Dim num3 As Integer = 0
            For k As Integer = 0 To Value.Length - 1 Step 1
                If Value(k) = "E" Then
                    ' Mid is 1-based, so k + 1 starts at the "E" itself. A length beyond the end
                    ' just takes the rest, for example "E-05".
                    exponent = Mid(Value, k + 1, Value.Length - 1)
                    Exit For
                End If
            Next
            For j As Integer = 0 To Value.Length - 1 Step 1
                ' num3 counts only the characters after the comma, so the integer part is never
                ' shortened.
                If j > indexpoint Then
                    If Value(j) = "E" Then
                        Exit For
                    End If
                    NewValue += Value(j)
                    num3 = num3 + 1
                    If num3 = 6 Then
                        Exit For
                    End If
                Else
                    NewValue += Value(j)
                End If
            Next
            If exponent <> "" Then
                NewValue += exponent
            End If
        Else
            NewValue = Value
        End If
        Return NewValue
    End Function
    ''' <summary>
    ''' Setting Valuebox.Text raises Valuebox_TextChanged while the handler is attached, so a value
    ''' set here is also passed on.
    ''' </summary>
    Sub Value(ByVal Value As String)
        Dim ValueV As String = StringControlLengthNumeric(Value)
        Valuebox.Text = ValueV
    End Sub
    Function GetValue() As String
        Return Valuebox.Text
    End Function
    Function GetName() As String
        Return NameinList.Text
    End Function
    Private Sub Valuebox_TextChanged(sender As Object, e As EventArgs) Handles Valuebox.TextChanged
        Dim Errcode As String() =
        {"PErrorCode1", "PErrorCode2", "PErrorCode3", "PErrorCode4", "PErrorCode5", "PErrorCode6", "PErrorCode7", "PErrorCode8"}
        ' TextBox is a late-bound Object. The calls made on whatever SearchObj returns are
        ' resolved at run time.
        Dim TextBox As Object = New TextboxParameter

        ' The branch is chosen by the Name of the container of the box that raised the event.
        ' Several branches accept two spellings.
        If sender.parent.name = "Errcode1" Then
            TextBox = Form1.SearchObj("Errorcode1state", "PErrorCode1")
            TextBox.value(Valuebox.Text)
            ' Only error code 1 drives the status area. Any text other than "0" shows the X
            ' picture, while "0" shows the V picture. Both branches pass the text through
            ' ErrorTranslate.
            If Valuebox.Text <> "0" Then
                Form1.ErrorStatus.TextIn(DataManagement.ErrorTranslate(Valuebox.Text, "state"))
                Form1.ErrorStatus.AreaLimitFormat()
                Form1.StatusPicBoxV.Visible = False
                Form1.StatusPicBoxX.Visible = True
            Else
                Form1.ErrorStatus.TextIn(DataManagement.ErrorTranslate(Valuebox.Text, "state"))
                Form1.ErrorStatus.AreaLimitFormat()
                Form1.StatusPicBoxV.Visible = True
                Form1.StatusPicBoxX.Visible = False
            End If
        ElseIf sender.parent.name = "Errcode2" Then
            TextBox = Form1.SearchObj("Errorcode2state", "PErrorCode2")
            TextBox.value(Valuebox.Text)
        ElseIf sender.parent.name = "Errcode3" Then
            TextBox = Form1.SearchObj("Errorcode3state", "PErrorCode3")
            TextBox.value(Valuebox.Text)
        ElseIf sender.parent.name = "Errcode4" Then
            TextBox = Form1.SearchObj("Errorcode4state", "PErrorCode4")
            TextBox.value(Valuebox.Text)
        ElseIf sender.parent.name = "Errcode5" Then
            TextBox = Form1.SearchObj("Errorcode5state", "PErrorCode5")
            TextBox.value(Valuebox.Text)
        ElseIf sender.parent.name = "Errcode6" Then
            TextBox = Form1.SearchObj("Errorcode6state", "PErrorCode6")
            TextBox.value(Valuebox.Text)
        ElseIf sender.parent.name = "Errcode7" Then
            TextBox = Form1.SearchObj("Errorcode7state", "PErrorCode7")
            TextBox.value(Valuebox.Text)
        ElseIf sender.parent.name = "Errcode8" Then
            TextBox = Form1.SearchObj("Errorcode8state", "PErrorCode8")
            TextBox.value(Valuebox.Text)
        ElseIf sender.parent.name = "heartbeattime" Or sender.parent.name = "Heartbeattime" Then
            TextBox = Form1.SearchObj("heartbeattime", "Cheartbeattime")
            TextBox.value(Valuebox.Text)
        ElseIf sender.parent.name = "Consumerheartbeat1" Or sender.parent.name = "ConsumerHeartbeat1" Then
            TextBox = Form1.SearchObj("Consumerheartbeat1", "CConsumerheartbeat1")
            TextBox.value(Valuebox.Text)
        ElseIf sender.parent.name = "Consumerheartbeat2" Or sender.parent.name = "ConsumerHeartbeat2" Then
            TextBox = Form1.SearchObj("Consumerheartbeat2", "CConsumerheartbeat2")
            TextBox.value(Valuebox.Text)
        ElseIf sender.parent.name = "BootCANnode" Or sender.parent.name = "CANnode" Then
            TextBox = Form1.SearchObj("BootCANnode", "CBootCANnode")
            TextBox.value(Valuebox.Text)
        ElseIf sender.parent.name = "Modbusaddress" Then
            TextBox = Form1.SearchObj("Modbusaddress", "CModbusaddress")
            TextBox.value(Valuebox.Text)
        ElseIf sender.parent.name = "CANbitrate" Then
            TextBox = Form1.SearchObj("CANbitrate", "CCANbitrate")
            TextBox.value(Valuebox.Text)
        ElseIf sender.parent.name = "TargetVel" Then
            ' The ControlPanel copies take the text as it is, without the decimal shortening that
            ' Value applies.
            ControlPanel.TargetSpeed.Text = Valuebox.Text
        ElseIf sender.parent.name = "TargetPosition" Then
            ControlPanel.TargetPosition.Text = Valuebox.Text
        ElseIf sender.parent.name = "TargetTorque" Then
            ControlPanel.TargetTorque.Text = Valuebox.Text
        ElseIf sender.parent.name = "Vrefsetpoint" Then
            ControlPanel.TargetVoltage.Text = Valuebox.Text
        ElseIf sender.parent.name = "VelActualVal" Then
            ControlPanel.SpeedActualValue.Text = Valuebox.Text
        ElseIf sender.parent.name = "PosActualVal" Then
            ControlPanel.PositionActualValue.Text = Valuebox.Text
        ElseIf sender.parent.name = "TorqueActualVal" Then
            ControlPanel.TorqueActualValue.Text = Valuebox.Text
        ElseIf sender.parent.name = "DClinkVoltage" Then
            ControlPanel.DClink_copy.Text = Valuebox.Text
        ElseIf sender.parent.name = "rmscurrent" Then
            ControlPanel.CurrentRMS_copy.Text = Valuebox.Text
        ElseIf sender.parent.name = "Controlword" Then
            ControlPanel.Controlword_copy.Text = Valuebox.Text
        Else
            If sender.parent.name = "DigitalInputBytes" Then
                ' Text that does not convert to an integer leaves the indicators as they are. Only
                ' the low 8 bits are used.
                Dim InputBits As Integer
                Try
                    ' CType on non-numeric text throws InvalidCastException, and the Catch then
                    ' leaves every pane as it was.
                    InputBits = CType(sender.text, Integer)
                Catch ex As InvalidCastException
                    Exit Sub
                End Try

                '1 0 0 0 0 0 0 0
                If (InputBits And 1) = 1 Then
                    ' Bit 0 drives DI1 and each higher bit drives the next pane, up to bit 7 for
                    ' DI8. For example, 5 sets DI1 and DI3 to 1 and the other six to 0. Bits above
                    ' 7 are ignored.
                    TextBox = Form1.SearchObj("DI1", "StatePane")
                    ' The pane found is passed to its own Value as the first argument, together
                    ' with the state 0 or 1.
                    TextBox.Value(TextBox, 1)
                Else
                    TextBox = Form1.SearchObj("DI1", "StatePane")
                    TextBox.Value(TextBox, 0)
                End If

                '0 1 0 0 0 0 0 0
                If (InputBits And 2) = 2 Then
                    TextBox = Form1.SearchObj("DI2", "StatePane")
                    TextBox.Value(TextBox, 1)
                Else
                    TextBox = Form1.SearchObj("DI2", "StatePane")
                    TextBox.Value(TextBox, 0)
                End If

                '0 0 1 0 0 0 0 0
                If (InputBits And 4) = 4 Then
                    TextBox = Form1.SearchObj("DI3", "StatePane")
                    TextBox.Value(TextBox, 1)
                Else
                    TextBox = Form1.SearchObj("DI3", "StatePane")
                    TextBox.Value(TextBox, 0)
                End If

                '0 0 0 1 0 0 0 0
                If (InputBits And 8) = 8 Then
                    TextBox = Form1.SearchObj("DI4", "StatePane")
                    TextBox.Value(TextBox, 1)
                Else
                    TextBox = Form1.SearchObj("DI4", "StatePane")
                    TextBox.Value(TextBox, 0)
                End If

                '0 0 0 0 1 0 0 0
                If (InputBits And 16) = 16 Then
                    TextBox = Form1.SearchObj("DI5", "StatePane")
                    TextBox.Value(TextBox, 1)
                Else
                    TextBox = Form1.SearchObj("DI5", "StatePane")
                    TextBox.Value(TextBox, 0)
                End If

                '0 0 0 0 0 1 0 0
                If (InputBits And 32) = 32 Then
                    TextBox = Form1.SearchObj("DI6", "StatePane")
                    TextBox.Value(TextBox, 1)
                Else
                    TextBox = Form1.SearchObj("DI6", "StatePane")
                    TextBox.Value(TextBox, 0)
                End If

                '0 0 0 0 0 0 1 0
                If (InputBits And 64) = 64 Then
                    TextBox = Form1.SearchObj("DI7", "StatePane")
                    TextBox.Value(TextBox, 1)
                Else
                    TextBox = Form1.SearchObj("DI7", "StatePane")
                    TextBox.Value(TextBox, 0)
                End If

                '0 0 0 0 0 0 0 1
                If (InputBits And 128) = 128 Then
                    TextBox = Form1.SearchObj("DI8", "StatePane")
                    TextBox.Value(TextBox, 1)
                Else
                    TextBox = Form1.SearchObj("DI8", "StatePane")
                    TextBox.Value(TextBox, 0)
                End If
            End If
        End If
    End Sub
    Sub NewEventTextbox()
        ' Lets callers add a subscription of Valuebox_TextChanged on top of the one declared with
        ' Handles.
        AddHandler Valuebox.TextChanged, AddressOf Valuebox_TextChanged
    End Sub
    Sub DeleteEventTextbox()
        ' Removes one subscription of Valuebox_TextChanged, for example so that the box can be
        ' filled without its text being passed on.
        RemoveHandler Valuebox.TextChanged, AddressOf Valuebox_TextChanged
    End Sub
    Private Sub Value_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Valuebox.KeyPress
        ' Only Enter, character 13, triggers a write; every other key is left to the box.
        If e.KeyChar = Chr(13) Then
            ' Outside read-all mode the box turns green while the write is sent and white again
            ' afterwards. During read-all its colour is left alone.
            If Form1.ReadAllOn = False Then
                Valuebox.BackColor = Color.Chartreuse
                Form1.WaitertimeC(2)
            End If
            ' The write is addressed by the name shown in NameinList and carries the current box
            ' text.
            DataManagement.OneObjSender(NameinList.Text, "write", Valuebox.Text, False)
            Form1.WaitertimeC(3)
            If Form1.ReadAllOn = False Then
                Form1.WaitertimeC(10)
                Valuebox.BackColor = Color.White
            End If
        End If
    End Sub
    Private Sub ReadRequest_Click(sender As Object, e As EventArgs) Handles ReadRequest.Click
        ' A read is sent only once Form1.PSW_AlreadySetted is True. Form1.OneRead is set before
        ' the request, which is addressed by the Name of the button's container rather than by
        ' NameinList.
        If Form1.PSW_AlreadySetted = True Then
            Form1.OneRead = True
            DataManagement.OneObjSender(sender.parent.name, "read", Nothing, False)
        End If

    End Sub

End Class
