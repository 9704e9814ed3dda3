''' <summary>
''' Starts the program, then checks the main form and its pane buttons, the objects built at start,
''' the close confirmation, the Modbus CRC and the reset error pulse. App.Main must be the project's
''' default Form1 instance. The later tests reach it through Main inside Run and check the drive log
''' where traffic is involved.
''' </summary>
Public Class StartTests

    <Fact>
    Public Sub ProgramStartsWithForm1AsMainFormAndPaneButtonsSwitchPanes()
        App.Start()
        ' The default instance is read inside Run, and the started form must be that very object.
        Assert.Same(App.Main, Run(Function() Global.PrileNo.My.MyProject.Forms.Form1))
        Run(Sub()
                ' Each pane button shows its own pane and hides the one shown before it.
                Click(App.Main.Statebutton)
                Assert.True(App.Main.StatePane.Visible)
                Assert.False(App.Main.ConnectionPanel.Visible)
                Click(App.Main.Parametersbutton)
                Assert.True(App.Main.ParametrsPane.Visible)
                Assert.False(App.Main.StatePane.Visible)
                Click(App.Main.Connectionbutton)
                Assert.True(App.Main.ConnectionPanel.Visible)
                Assert.False(App.Main.ParametrsPane.Visible)
            End Sub)
    End Sub

    <Fact>
    Public Sub ModbusCrcIsAppendedLowByteFirst()
        ' Read holding registers 0 and 1 of slave 1: 01 03 0000 0002, CRC-16/MODBUS 0xCBC4.
        Dim Frame As Byte() = DataConvert.ModbusWriteCRCalc("010300000002")
        Assert.Equal(New Byte() {&H1, &H3, &H0, &H0, &H0, &H2, &HC4, &HB}, Frame)
    End Sub

    <Fact>
    Public Sub StartCreatesPortsBuffersAndParameterPanes()
        Run(Sub()
                Assert.NotNull(Main.ModbusPort)
                Assert.NotNull(Main.CANPort)
                Assert.Equal(4, Main.BaudrateModbus.Items.Count)
                Assert.Equal(9, Main.BaudRateBox.Items.Count)
                Assert.Equal(4, Form1.CHParam.Length)
                Assert.Equal("0123456789ABCDEF", Form1.LookUpTable)
                Assert.True(Form1.RXArray.Length >= 2 * 256)
                ' An upper bound of 800 means 801 rows.
                Assert.Equal(800, Form1.ParamTableModbus.GetUpperBound(0))
                ' Pane slots are checked at fixed positions. The Control word pane must sit in the
                ' panel named P plus its table Position.
                Dim ControlWord = Main.TextboxParametersPanes(45)
                Assert.Equal("Control word", ControlWord.NameinList.Text)
                Dim Entry = ParameterLibrary.CAN_OBJECTS.First(Function(o) o.Name = "Control word")
                Assert.Equal("P" & Entry.Position, ControlWord.Parent.Name)
                Assert.Equal("Errorcode8state", Main.TextboxParametersPanes(194).Name)
                Assert.Equal("CModbusbaudrate", Main.ComboParametersPanes(25).Name)
            End Sub)
    End Sub

    <Fact>
    Public Sub ClosingAsksForConfirmationAndNoKeepsTheWindow()
        Run(Sub()
                App.Messages.Clear()
                ' Answering No to the confirmation keeps the window open. Yes is restored right
                ' after so that later closes go through.
                App.Answer = DialogResult.No
                Main.Close()
                App.Answer = DialogResult.Yes
                Assert.Contains("Do you really want to close the window?", App.Messages)
                Assert.True(Main.Visible)
            End Sub)
    End Sub

    <Fact>
    Public Sub ResetErrorLampPulsesBit13OfObject2018AndGoesOff()
        UseCAN()
        Dim Before = DriveLogLines()
        Run(Sub()
                Dim Lamp As CoilParameter = Main.SearchObj("Reset error", "StatePane")
                ' Switched on as its click does; the pulse alone must put it out again.
                Lamp.BoolValue.Checked = True
                Assert.Equal("0", Lamp.GetValue())
            End Sub)
        ' Each logged write of 2018/00 holds the word low byte first, so the two groups are
        ' swapped before parsing: 00 20 becomes 0x2000, which is bit 13.
        Dim Words = DriveLogSince(Before).Select(Function(l) Text.RegularExpressions.Regex.Match(l, "write 2018/00 = (..) (..)")).Where(Function(m) m.Success).Select(Function(m) Convert.ToInt32(m.Groups(2).Value & m.Groups(1).Value, 16)).ToList()
        Dim SetAt = Words.FindIndex(Function(Word) (Word And &H2000) <> 0)
        ' Bit 13 must be set in some write and clear in the last one. The full log is given as the
        ' failure message.
        Assert.True(SetAt >= 0 AndAlso (Words.Last() And &H2000) = 0, String.Join(vbLf, DriveLogSince(Before)))
    End Sub

End Class
