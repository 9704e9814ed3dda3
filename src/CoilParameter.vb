''' <summary>
''' Shows one boolean "coil" parameter as a name label split over up to two lines, a coloured box
''' that acts as a toggle, and the BoolValue check box that holds the state. Clicking the box flips
''' both the colour and BoolValue. A change to BoolValue either mirrors the value to a "StatePane"
''' object found through Form1.SearchObj, which can fire a reset action, or sends a "write" through
''' OneObjSender. Value lets outside code set the state, and GetValue and GetName read it back. The
''' name label reformats itself each time its text changes.
''' </summary>
Public Class CoilParameter
    ''' <summary>
    ''' Rebuilds the label text by capitalising only the first letter and restoring known acronyms.
    ''' Names over 31 characters are then split across ParameterNameVisual and ParameterNameVisualH.
    ''' </summary>
    Private Sub ParameterNameVisualNameChange(sender As Object, e As EventArgs) Handles ParameterNameVisual.TextChanged
        ' The handler sets ParameterNameVisual.Text below, which would raise TextChanged again and
        ' recurse, so it detaches itself first.
        RemoveHandler ParameterNameVisual.TextChanged, AddressOf ParameterNameVisualNameChange
        Dim first_letter As String
        Dim PNV_Word() As String
        Dim space As Boolean = False
        Dim longer As String
        Dim shorter As String

        first_letter = ParameterNameVisual.Text
        ' Every acronym is lowercased here, for example "STO enabled" becomes "Sto enabled". The
        ' branches below restore the known ones by matching the exact first word.
        first_letter = UCase(Mid(first_letter, 1, 1)) + LCase(Mid(first_letter, 2))
        PNV_Word = Split(first_letter, " ")


        ' Rebuilding rejoins the words with single spaces, so "Sto enabled" comes back as "STO
        ' enabled".
        If PNV_Word(0) = "Sto" Then
            PNV_Word(0) = "STO"
            first_letter = ""
            For Each word In PNV_Word
                If space Then
                    first_letter = first_letter & " " & word
                Else
                    first_letter = word
                    space = True
                End If
            Next
        ElseIf PNV_Word(0) = "Tdi" Then
            PNV_Word(0) = "TDI"
            For Each word In PNV_Word
                If space Then
                    first_letter = first_letter & " " & word
                Else
                    first_letter = word
                    space = True
                End If
            Next
        ElseIf PNV_Word(0) = "Emcy-code" Then
            ' These branches keep only the acronym and drop any words after it, for example "Di3
            ' input" becomes "DI3".
            PNV_Word(0) = "EMCY-code"
            first_letter = PNV_Word(0)
        ElseIf PNV_Word(0) = "Eeprom" Then
            PNV_Word(0) = "EEPROM"
            first_letter = ""
            For Each word In PNV_Word
                If space Then
                    first_letter = first_letter & " " & word
                Else
                    first_letter = word
                    space = True
                End If
            Next
        ElseIf PNV_Word(0) = "Di1" Then
            PNV_Word(0) = "DI1"
            first_letter = PNV_Word(0)
        ElseIf PNV_Word(0) = "Di2" Then
            PNV_Word(0) = "DI2"
            first_letter = PNV_Word(0)
        ElseIf PNV_Word(0) = "Di3" Then
            PNV_Word(0) = "DI3"
            first_letter = PNV_Word(0)
        ElseIf PNV_Word(0) = "Di4" Then
            PNV_Word(0) = "DI4"
            first_letter = PNV_Word(0)
        ElseIf PNV_Word(0) = "Di5" Then
            PNV_Word(0) = "DI5"
            first_letter = PNV_Word(0)
        ElseIf PNV_Word(0) = "Di6" Then
            PNV_Word(0) = "DI6"
            first_letter = PNV_Word(0)
        ElseIf PNV_Word(0) = "Di7" Then
            PNV_Word(0) = "DI7"
            first_letter = PNV_Word(0)
        ElseIf PNV_Word(0) = "Di8" Then
            PNV_Word(0) = "DI8"
            first_letter = PNV_Word(0)
        End If

        ' A fourth word "sto" is uppercased as well, so "Digital input handling sto enabled"
        ' becomes "Digital input handling STO enabled", which matches a split case below.
        If PNV_Word.Length > 3 Then
            If PNV_Word(3) = "sto" Then
                PNV_Word(3) = "STO"
                first_letter = ""
                For Each word In PNV_Word
                    If space Then
                        first_letter = first_letter & " " & word
                    Else
                        first_letter = word
                        space = True
                    End If
                Next
            End If
        End If

        ' By default the top label takes the first 31 characters and the second label takes the
        ' rest from character 32. This can cut a word in half.
        longer = Mid(first_letter, 1, 31)
        shorter = Mid(first_letter, 32)

        If first_letter.Length > 31 Then
            ' These known long names get a hand-chosen split at a word boundary instead of the
            ' 31-character cut.
            If first_letter = "Ready to switch on is reached at start up" Then
                longer = "Ready to switch on is reached"
                shorter = "at start up"
            ElseIf first_letter = "Operation enabled is reached at start up" Then
                longer = "Operation enabled is reached"
                shorter = "at start up"
            ElseIf first_letter = "Brake holding function activation" Then
                longer = "Brake holding function"
                shorter = "activation"
            ElseIf first_letter = "EEPROM autophasing data cleaning" Then
                longer = "EEPROM autophasing"
                shorter = "data cleaning"
            ElseIf first_letter = "Digital input handling STO enabled" Then
                longer = "Digital input handling"
                shorter = "STO enabled"
            ElseIf first_letter = "TDI via digital input enable" Then
                longer = "TDI via digital"
                shorter = "input enable"
            End If
            ParameterNameVisual.Text = longer
            ParameterNameVisualH.Text = shorter
            ParameterNameVisualH.Visible = True
            ' The two-line layout stacks the labels at y=1 and y=18.
            ParameterNameVisual.Location = New Point(3, 1)
            ParameterNameVisualH.Location = New Point(3, 18)
        Else
            ParameterNameVisual.Text = first_letter
            ' A name of 31 characters or fewer fits on one line, so the second label is hidden.
            ParameterNameVisualH.Visible = False
        End If
        ' The handler is reattached so that the next outside text change gets formatted too.
        AddHandler ParameterNameVisual.TextChanged, AddressOf ParameterNameVisualNameChange
    End Sub
    Private Sub CoilValue_Click(sender As Object, e As EventArgs) Handles CoilValue.Click
        ' The state toggles only from these two colours. Any other back colour leaves both the
        ' colour and BoolValue unchanged.
        If CoilValue.BackColor = Color.Chartreuse Then
            CoilValue.BackColor = Color.DarkGray
            BoolValue.Checked = False
        ElseIf CoilValue.BackColor = Color.DarkGray Then
            CoilValue.BackColor = Color.Chartreuse
            BoolValue.Checked = True
        End If

        'ricerca oggetto del form 
        'check sul valore (1 o 0) , se chiuso o aperto
        If sender.parent.name = "Software reset" Then
            Dim PD_value As Object = Form1.SearchObj("Software reset", "StatePane")
            If GetValue() = 1 Then
                PD_value.value(PD_value, 0)
            End If
        ElseIf sender.parent.name = "Softwarereset" Then
            Dim PD_value As Object = Form1.SearchObj("Software reset", "StatePane")
            If GetValue() = 1 Then
                PD_value.value(PD_value, 0)
            End If
        ElseIf sender.parent.name = "Reseterror" Then
            Dim PD_value As Object = Form1.SearchObj("Reset error", "StatePane")
            If GetValue() = 1 Then
                PD_value.value(PD_value, 0)
            End If
        ElseIf sender.parent.name = "Reset error" Then
            Dim PD_value As Object = Form1.SearchObj("Reset error", "StatePane")
            If GetValue() = 1 Then
                PD_value.value(PD_value, 0)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Keeps the box colour in step with BoolValue: grey for unchecked, chartreuse for checked.
    ''' </summary>
    Private Sub CoilSetValue(sender As Object, e As EventArgs)
        'set del valore Coil value
        If BoolValue.Checked = False Then
            CoilValue.BackColor = Color.DarkGray
        ElseIf BoolValue.Checked = True Then
            CoilValue.BackColor = Color.Chartreuse
        End If
    End Sub
    ''' <summary>
    ''' Only "1" checks the box. "0", the empty default and any other text all clear it. Changing
    ''' Checked here raises BoolValue_CheckedChanged when the state actually changes.
    ''' </summary>
    Public Sub Value(sender As Object, Optional Value As String = "")
        'printvalue from form
        If Value = "0" Then
            BoolValue.Checked = False
        ElseIf Value = "1" Then
            BoolValue.Checked = True
        Else
            BoolValue.Checked = False
        End If
        CoilSetValue(sender, Nothing)
    End Sub
    ''' <summary>
    ''' Returns "1" or "0" as a string. Callers compare it with the number 1.
    ''' </summary>
    Public Function GetValue() As String
        If BoolValue.Checked Then
            GetValue = 1
        ElseIf BoolValue.Checked = False Then
            GetValue = 0
        Else
            GetValue = 0
        End If
    End Function
    Public Function GetName() As String
        GetName = NameinList.Text
    End Function
    ''' <summary>
    ''' Chooses what to do from the name of the sender's parent. The reset and EMCY coils talk to
    ''' other form objects, and every other coil writes to the device.
    ''' </summary>
    Private Sub BoolValue_CheckedChanged(sender As Object, e As EventArgs) Handles BoolValue.CheckedChanged
        Dim SubSystemControl() As String = {"DI1", "DI2", "DI3", "DI4", "DI5", "DI6", "DI7", "DI8", "Reset error", "Software reset"}
        ' For "Reset error", the value is mirrored to its StatePane object, and a value of 1 also
        ' runs Form1.ResetError_Click.
        If sender.parent.name = "Reset error" Then
            Dim PD_value As Object = Form1.SearchObj("Reset error", "StatePane")

            Dim press As String = GetValue()
            PD_value.value(sender, GetValue)
            If press = 1 Then
                Form1.ResetError_Click()
            End If
        ElseIf sender.parent.name = "Software reset" Then
            Dim PD_value As Object = Form1.SearchObj("Software reset", "StatePane")
            Dim press As String = GetValue()
            PD_value.value(sender, press)
            If press = 1 Then
                Form1.ResetSoftware_Click(Nothing, Nothing)
            End If
        ElseIf sender.parent.name = "EMCY codeConn" Then
            Dim PDeviceC As Object = Form1.SearchObj("EMCYcod", Nothing)
            Dim press As String = GetValue()
            PDeviceC.value(PDeviceC, press)
        Else
            ' A write is sent only while Form1.ReadAllOn is false, and Form1.WaitertimeC(1) is
            ' called before it.
            If Form1.ReadAllOn = False Then
                Form1.WaitertimeC(1)
                OneObjSender(sender.parent.name, "write", GetValue, False)
            End If
        End If
    End Sub
    Private Sub ReadRequest_Click(sender As Object, e As EventArgs) Handles ReadRequest2.Click
        ' A read is requested only after Form1.PSW_AlreadySetted is set. Form1.OneRead is set
        ' before the request is sent.
        If Form1.PSW_AlreadySetted Then
            Form1.OneRead = True
            OneObjSender(sender.parent.name, "read", Nothing, False)
        End If
    End Sub
    ''' <summary>
    ''' Binds BoolValue_CheckedChanged to BoolValue.TextChanged as well, on top of its Handles
    ''' binding to CheckedChanged. RemoveEventCoil undoes only this TextChanged binding.
    ''' </summary>
    Public Sub AddEventCoil()
        AddHandler BoolValue.TextChanged, AddressOf BoolValue_CheckedChanged
    End Sub
    Public Sub RemoveEventCoil()
        RemoveHandler BoolValue.TextChanged, AddressOf BoolValue_CheckedChanged
    End Sub
End Class
