' Builds the form's parameter panes at run time and attaches each one to a named host panel.
' InitializeElements first walks ParameterLibrary.CAN_OBJECTS. It turns each entry into a textbox,
' combo or coil pane according to its mode and parents it to the panel "P" plus its position. It
' then adds fixed panes for the digital inputs, the reset buttons, the error-code displays, the
' EMCY code and the CAN and Modbus connection settings. Each pane is appended to one of three
' form-level arrays that grow by one slot per pane, so slot 0 of each stays empty. Once all arrays
' are filled, RaiseNewEventinHidePanel scans them for a fixed list of panel numbers and calls each
' matching pane's event method.
Imports System.Timers
Imports System.ComponentModel
Partial Public Class Form1
    Inherits System.Windows.Forms.Form


    Private Sub InitializeElements()
        ' All three counters start at zero, and each is raised before it is used as an index. So
        ' the first pane of every kind lands in slot 1 and slot 0 of each array is left as
        ' Nothing; RaiseNewEventinHidePanel relies on this by looping from 1.
        Dim CountInputs, CountOutputs, CountCoils As Integer : CountInputs = CountOutputs = CountCoils = 0 '"CountInputs" is a memory of Textbox parameters, "CountOutputs" is a memory of Combo parameters and "CountCoils" is a memory of Coil parameters. In this app, a textbox is used as input and a combobox as output.
        Dim PositionNumber As Integer
        ' Each library entry yields at most one pane. Modes other than Norm, Combo and Coil are
        ' skipped without creating a pane or changing a counter.
        For Each CanObject In ParameterLibrary.CAN_OBJECTS 'Initialization of each parameter's pane
            PositionNumber = CanObject.position

            If CanObject.mode = "Norm" Then
                CountInputs = CountInputs + 1
                ' The host panel name is built from the entry's position, e.g. position 12 gives
                ' "P12". The pane is then parented to whatever SearchObj returns for that name.
                Dim PanelName As String = "P" & PositionNumber
                Dim Position = SearchObj(PanelName, Nothing)

                ' ReDim Preserve copies the array into one that is one slot larger each time,
                ' keeping the earlier panes; the new slot is then filled at the counter's index.
                ReDim Preserve TextboxParametersPanes(CountInputs) 'adding New Sets To an existing array
                TextboxParametersPanes(CountInputs) = New TextboxParameter

                ' Every metadata field of the entry is copied into the pane's own labels, so later
                ' code can read index, subindex, Modbus address and so on back from the pane. Max
                ' and min show "-" because no range is given here.
                With TextboxParametersPanes(CountInputs)
                    .Parent = Position
                    .Name = CanObject.control
                    .NameinList.Text = CanObject.name
                    .ParameterNameVisual.Text = CanObject.name
                    .TypeData.Text = CanObject.type
                    .BitHighLow.Text = CanObject.bithl
                    .IndexC.Text = CanObject.index
                    .Subindex.Text = CanObject.subindex
                    .IndexM.Text = CanObject.modbusaddr
                    .MaxValue.Text = "-"
                    .MinValue.Text = "-"
                    .EdsName.Text = CanObject.edsname
                    .FirmwareName.Text = CanObject.firmwarename
                    .Control.Text = CanObject.control
                    .Mode.Text = CanObject.mode
                    .Register.Text = CanObject.register

                    ' Placed at the panel's top-left corner; textbox and coil panes are 300 wide,
                    ' combo panes 500.
                    .SetBounds(0, 0, 300, 50)
                    .Visible = True

                    ' Entries whose register is "Input" get a disabled value box, so the user
                    ' cannot type into it.
                    If CanObject.register = "Input" Then
                        .Valuebox.Enabled = False
                        .Valuebox.BackColor = Color.White 'not working somehow
                        .Valuebox.ForeColor = Color.Black
                    End If

                End With

            ElseIf CanObject.mode = "Combo" Then
                CountOutputs = CountOutputs + 1
                Dim PanelName As String = "P" & PositionNumber
                Dim Position = SearchObj(PanelName, Nothing)

                ReDim Preserve ComboParametersPanes(CountOutputs)
                ComboParametersPanes(CountOutputs) = New ComboParameter
                With ComboParametersPanes(CountOutputs)
                    .Parent = Position
                    .Name = CanObject.control
                    .NameinList.Text = CanObject.name
                    .ParameterNameVisual.Text = CanObject.name
                    .TypeData.Text = CanObject.type
                    .BitHighLow.Text = CanObject.bithl
                    .IndexC.Text = CanObject.index
                    .Subindex.Text = CanObject.subindex
                    .IndexM.Text = CanObject.modbusaddr
                    .MaxValue.Text = "-"
                    .MinValue.Text = "-"
                    .EdsName.Text = CanObject.edsname
                    .FirmwareName.Text = CanObject.firmwarename
                    .Control.Text = CanObject.control
                    .Mode.Text = CanObject.mode
                    .Register.Text = CanObject.register

                    .SetBounds(0, 0, 500, 50)


                    ' The combo entry at position 78 still gets a pane and a slot in the array,
                    ' but it is hidden and disabled; every other combo is shown.
                    If CanObject.position = "78" Then
                        .visible = False
                        .enabled = False
                    Else
                        .visible = True
                    End If


                End With

            ElseIf CanObject.mode = "Coil" Then
                CountCoils = CountCoils + 1
                Dim PanelName As String = "P" & PositionNumber
                Dim Position = SearchObj(PanelName, Nothing)

                ReDim Preserve CoilParametersPanes(CountCoils)
                CoilParametersPanes(CountCoils) = New CoilParameter
                With CoilParametersPanes(CountCoils)
                    .Parent = Position
                    .Name = CanObject.control
                    .NameinList.Text = CanObject.name
                    .ParameterNameVisual.Text = CanObject.name
                    .TypeData.Text = CanObject.type
                    .BitHighLow.Text = CanObject.bithl
                    .IndexC.Text = CanObject.index
                    .Subindex.Text = CanObject.subindex
                    .IndexM.Text = CanObject.modbusaddr
                    .MaxValue.Text = "-"
                    .MinValue.Text = "-"
                    .EdsName.Text = CanObject.edsname
                    .FirmwareName.Text = CanObject.firmwarename
                    .Control.Text = CanObject.control
                    .Mode.Text = CanObject.mode
                    .Register.Text = CanObject.register

                    .SetBounds(0, 0, 300, 50)
                    .Visible = True

                End With
            End If


        Next

        ' These four arrays work in pairs. Coils and CoilNames are read with the same cnt, as are
        ' CoilStateName and CoilStateParents, so each pair must keep equal length and order.
        Dim Coils As String() = {"DI1", "DI2", "DI3", "DI4", "DI5", "DI6", "DI7", "DI8", "Reset error", "Software reset"}
        Dim CoilNames As String() = {"PDI1", "PDI2", "PDI3", "PDI4", "PDI5", "PDI6", "PDI7", "PDI8", "PResetError", "PSoftwareReset"}
        Dim CoilStateName As String() = {"Errorcode1", "Errorcode2", "Errorcode3", "Errorcode4", "Errorcode5", "Errorcode6", "Errorcode7", "Errorcode8"}
        Dim CoilStateParents As String() = {"PErrorCode1", "PErrorCode2", "PErrorCode3", "PErrorCode4", "PErrorCode5", "PErrorCode6", "PErrorCode7", "PErrorCode8"}

        'Create buttons and input textbox for Reset errors and Software reset
        Dim cnt As Integer = 0
        For Each Cname In Coils


            'Control button
            CountCoils = CountCoils + 1
            Dim PanelName1 As String = CoilNames(cnt)
            ' Unlike the library panes, these hosts are looked up with "StatePane" as SearchObj's
            ' second argument.
            Dim Position1 = SearchObj(PanelName1, "StatePane")

            ReDim Preserve CoilParametersPanes(CountCoils) 'adding New Sets To an existing array
            CoilParametersPanes(CountCoils) = New CoilParameter

            With CoilParametersPanes(CountCoils)
                .Parent = Position1
                .Name = Cname
                .NameinList.Text = ""
                .ParameterNameVisual.Text = Cname
                .TypeData.Text = ""
                .BitHighLow.Text = ""
                .IndexC.Text = ""
                .Subindex.Text = ""
                .IndexM.Text = ""
                .MaxValue.Text = "-"
                .MinValue.Text = "-"
                .EdsName.Text = ""
                .FirmwareName.Text = ""
                .Control.Text = ""
                .Mode.Text = ""
                .Register.Text = ""
                ' The first eight entries (cnt 0 to 7, DI1 to DI8) put their value control at x 50
                ' and disable it. The two reset entries at cnt 8 and 9 put it at x 100.
                If cnt <= 7 Then
                    .CoilValue.Location = New Point(50, 5)
                    .CoilValue.Enabled = False
                Else
                    .CoilValue.Location = New Point(100, 5)
                End If

                ' Only "Reset error" and "Software reset" keep an enabled control. The DI entries
                ' are disabled again and drawn dark gray, so they read as indicators.
                If Cname = "Reset error" Or Cname = "Software reset" Then
                Else
                    .CoilValue.Enabled = False
                    .CoilValue.BackColor = Color.DarkGray
                End If

                .Visible = True

            End With

            cnt = cnt + 1
        Next


        'create textbox for errorstates
        cnt = 0
        ' Adds eight read-only error-code displays, one per CoilStateParents panel, after the
        ' library textboxes in the same array.
        For Each Cname In CoilStateName


            'textbox for Errorstates
            CountInputs = CountInputs + 1
            Dim PanelName As String = CoilStateParents(cnt)
            Dim Position = SearchObj(PanelName, "StatePane")

            ReDim Preserve TextboxParametersPanes(CountInputs) 'adding New Sets To an existing array
            TextboxParametersPanes(CountInputs) = New TextboxParameter

            With TextboxParametersPanes(CountInputs)
                .Parent = Position
                ' The pane name gets a "state" suffix, e.g. "Errorcode1state", while its label
                ' keeps the plain name.
                .Name = Cname & "state"
                .NameinList.Text = ""
                .ParameterNameVisual.Text = Cname
                .TypeData.Text = ""
                .BitHighLow.Text = ""
                .IndexC.Text = ""
                .Subindex.Text = ""
                .IndexM.Text = ""
                .MaxValue.Text = "-"
                .MinValue.Text = "-"
                .EdsName.Text = ""
                .FirmwareName.Text = ""
                .Control.Text = ""
                .Mode.Text = ""
                .Register.Text = ""
                .Valuebox.Location = New Point(200, 7)
                .Visible = True
                ' ReadOnly rather than Enabled=False keeps the text box live. The white back color
                ' set afterwards replaces the gray a read-only WinForms text box would otherwise
                ' show.
                .Valuebox.ReadOnly = True
                .Valuebox.BackColor = Color.White
                .Valuebox.ForeColor = Color.Black
            End With
            cnt = cnt + 1
        Next


        ' One extra coil slot is reserved for the single EMCY code pane, which sits in panel PEMCY
        ' under ConnectionParamCanPanel.
        CountCoils = CountCoils + 1
        ' CoilOutputsNames, TextboxOutputsNames and TextboxOutputsDescriptions are read by the
        ' same cnt and must match in length, five entries each. The three Combo arrays below work
        ' the same way with three entries each.
        Dim CoilOutputsNames As String() = {"Cheartbeattime", "CConsumerheartbeat1", "CConsumerheartbeat2", "CModbusaddress", "CBootCANnode"}
        Dim TextboxOutputsNames As String() = {"heartbeattime", "Consumerheartbeat1", "Consumerheartbeat2", "Modbusaddress", "BootCANnode"}
        Dim TextboxOutputsDescriptions As String() = {"heartbeattime", "Consumer heartbeat 1", "Consumer heartbeat 2", "Modbus address", "Boot CAN node"}
        'they are the same as CoilParameters there, so should be same coloring but now (for demo) they are here same
        Dim ComboOutputsNames As String() = {"CModbusbaudrate", "CModbusParity", "CCANbitrate"}
        Dim ComboTextboxOutputsNames As String() = {"Modbusbaudrate", "ModbusParity", "CANbitrate"}
        Dim ComboOutputsDescriptions As String() = {"Modbus baud rate", "Modbus parity", "CAN bit rate"}
        Dim ParentObj = SearchObj("PEMCY", "ConnectionParamCanPanel")
        ReDim Preserve CoilParametersPanes(CountCoils) 'adding New Sets To an existing array
        CoilParametersPanes(CountCoils) = New CoilParameter
        With CoilParametersPanes(CountCoils)
            .Parent = ParentObj
            .Name = "EMCY codeConn"
            .NameinList.Text = "EMCY-code"
            .ParameterNameVisual.Text = "EMCY code"
            .TypeData.Text = ""
            .BitHighLow.Text = ""
            .IndexC.Text = ""
            .Subindex.Text = ""
            .IndexM.Text = ""
            .MaxValue.Text = "-"
            .MinValue.Text = "-"
            .EdsName.Text = ""
            .FirmwareName.Text = ""
            .Control.Text = ""
            .Mode.Text = ""
            .Register.Text = ""
            .CoilValue.Location = New Point(125, 5)
            .Visible = True
        End With
        cnt = 0
        For Each Cname In TextboxOutputsNames

            'create textbox for connection parameters
            CountInputs = CountInputs + 1
            ' Host panels for the connection settings are searched under "TabControl1", e.g. cnt 0
            ' puts pane "heartbeattime" into "Cheartbeattime".
            ParentObj = SearchObj(CoilOutputsNames(cnt), "TabControl1")
            ReDim Preserve TextboxParametersPanes(CountInputs) 'adding New Sets To an existing array
            TextboxParametersPanes(CountInputs) = New TextboxParameter
            With TextboxParametersPanes(CountInputs)
                .Parent = ParentObj
                .Name = Cname
                .NameinList.Text = TextboxOutputsDescriptions(cnt)

                ' Heartbeat time moves both labels. The two consumer heartbeats get their own text
                ' and shift only the second label. Every other entry, here Modbus address and Boot
                ' CAN node, uses its description and stacks both labels at (3, 3).
                If CoilOutputsNames(cnt) = "Cheartbeattime" Then
                    .ParameterNameVisual.Text = "Heartbeat time"
                    .ParameterNameVisual.Location = New Point(3, 3)
                    .ParameterNameVisualH.Location = New Point(120, 3)
                ElseIf CoilOutputsNames(cnt) = "CConsumerheartbeat1" Then
                    .ParameterNameVisual.Text = "Consumer heartbeat 1"

                    .ParameterNameVisualH.Location = New Point(69, 1)
                ElseIf CoilOutputsNames(cnt) = "CConsumerheartbeat2" Then
                    .ParameterNameVisual.Text = "Consumer heartbeat 2"

                    .ParameterNameVisualH.Location = New Point(69, 1)
                Else
                    .ParameterNameVisual.Text = TextboxOutputsDescriptions(cnt)
                    .ParameterNameVisual.Location = New Point(3, 3)
                    .ParameterNameVisualH.Location = New Point(3, 3)


                End If

                .TypeData.Text = ""
                .BitHighLow.Text = ""
                .IndexC.Text = ""
                .Subindex.Text = ""
                .IndexM.Text = ""
                .MaxValue.Text = "-"
                .MinValue.Text = "-"
                .EdsName.Text = ""
                .FirmwareName.Text = ""
                .Control.Text = ""
                .Mode.Text = ""
                .Register.Text = ""
                ' Connection panes use a larger layout: a 120-wide value box with the read request
                ' control directly beneath it (y 28 + 20 = 48, so it starts at 49).
                .Valuebox.Location = New Point(40, 28)
                .Valuebox.Size = New Point(120, 20)
                .ReadRequest.Location = New Point(40, 49)
                .ReadRequest.Size = New Point(120, 20)
                .Visible = True

            End With
            cnt = cnt + 1

        Next

        'create CAN modbus buttons
        cnt = 0
        For Each Cname In ComboTextboxOutputsNames

            CountOutputs = CountOutputs + 1

            ParentObj = SearchObj(ComboOutputsNames(cnt), "TabControl1")
            ReDim Preserve ComboParametersPanes(CountOutputs)
            ComboParametersPanes(CountOutputs) = New ComboParameter
            With ComboParametersPanes(CountOutputs)
                .Parent = ParentObj
                ' Prefixing "C" makes each combo pane's name equal to its host panel's name, e.g.
                ' "CModbusbaudrate".
                .Name = "C" & Cname
                .NameinList.Text = ComboOutputsDescriptions(cnt)
                .ParameterNameVisual.Text = ComboOutputsDescriptions(cnt)
                .TypeData.Text = ""
                .BitHighLow.Text = ""
                .IndexC.Text = ""
                .Subindex.Text = ""
                .IndexM.Text = ""
                .MaxValue.Text = "-"
                .MinValue.Text = "-"
                .EdsName.Text = ""
                .FirmwareName.Text = ""
                .Control.Text = ""
                .Mode.Text = ""
                .Register.Text = ""

                ' The CAN bit rate combo is narrowed to 85 and moved to (6, 20). The four green
                ' lines are repositioned to frame it: top at y 19, bottom at y 42, left at x 6,
                ' and right at x 90, just past 6 + 85.
                If ComboOutputsNames(cnt) = "CCANbitrate" Then
                    .ComboBox.Width = 85
                    .ComboBox.Location = New System.Drawing.Point(6, 20)
                    .ReadRequest1.Location = New System.Drawing.Point(40, 51)
                    .ParameterNameVisual.Location = New Point(2, 1)
                    .HTGreenLine.Location = New System.Drawing.Point(6, 19)
                    .HBGreenLine.Location = New System.Drawing.Point(6, 42)
                    .VLGreenLine.Location = New System.Drawing.Point(6, 20)
                    .VRGreenLine.Location = New System.Drawing.Point(90, 19)
                Else
                    .ComboBox.Location = New System.Drawing.Point(40, 30)
                    .ReadRequest1.Location = New System.Drawing.Point(40, 55)
                    .ParameterNameVisual.Location = New Point(2, 5)

                End If
                .Visible = True

            End With
            cnt = cnt + 1
        Next


        ' This call must run after all three arrays are complete, because it finds panes by
        ' scanning them.
        RaiseNewEventinHidePanel() 'doing this a first time, for the panels that are hidden in the beginning
    End Sub

    ''' <summary>
    ''' For each panel number in the fixed list, this finds the first textbox pane, then the first
    ''' coil pane, then the first combo pane whose parent is named "P" plus that number, and calls
    ''' its event method. Numbers with no matching pane are passed over.
    ''' </summary>
    Public Sub RaiseNewEventinHidePanel()

        Dim paneltotal As String() = {}
        ' Panel numbers are compared as text after "P" is prefixed. "94" appears twice, so a pane
        ' in P94 has its event method called twice per run.
        paneltotal = Split("54,50,100,94,51,52,53,137,169,71,72,73,135,136,151,174,170,180,181,182,183,184,185,186,224,226,188,192,195,230,189,94,49,48,175", ",")
        For Each samename In paneltotal
            For cntr = 1 To UBound(TextboxParametersPanes) Step 1
                ' Panes whose host lookup gave Nothing are skipped, which avoids reading Name from
                ' a missing parent.
                If TextboxParametersPanes(cntr).Parent IsNot Nothing Then
                    If TextboxParametersPanes(cntr).Parent.Name = "P" & samename Then
                        TextboxParametersPanes(cntr).NewEventTextbox()
                        ' Exit For leaves only the inner loop, so at most one pane of this kind is
                        ' handled per panel number before the next number is tried.
                        Exit For

                    End If
                End If

            Next
        Next

        For Each samename In paneltotal
            ' Same search over the coil panes, starting at 1 because slot 0 is never filled.
            For cntr = 1 To UBound(CoilParametersPanes) Step 1
                If CoilParametersPanes(cntr).Parent IsNot Nothing Then
                    If CoilParametersPanes(cntr).Parent.Name = "P" & samename Then
                        CoilParametersPanes(cntr).AddEventCoil()
                        Exit For

                    End If

                End If
            Next

        Next

        For Each samename In paneltotal
            ' Same search over the combo panes, calling NewEventCombo on the first match for each
            ' panel number.
            For cntr = 1 To UBound(ComboParametersPanes) Step 1
                If ComboParametersPanes(cntr).Parent IsNot Nothing Then
                    If ComboParametersPanes(cntr).Parent.Name = "P" & samename Then
                        ComboParametersPanes(cntr).NewEventCombo()
                        Exit For

                    End If

                End If
            Next

        Next
    End Sub


End Class
