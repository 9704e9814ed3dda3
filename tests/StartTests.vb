Public Class StartTests

    <Fact>
    Public Sub ProgramStartsWithForm1AsMainFormAndPaneButtonsSwitchPanes()
        App.Start()
        Assert.Same(App.Main, Run(Function() Global.PrileNo.My.MyProject.Forms.Form1))
        Run(Sub()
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

End Class
