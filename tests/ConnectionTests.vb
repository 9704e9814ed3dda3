Public Class ConnectionTests

    <Fact>
    Public Sub ModbusConnectReadsStartCountAndFirmwareVersion()
        Run(Sub()
                If Main.ConnModbus Then Click(Main.DisconnectModbus)
                Main.Nstart.Text = ""
                Main.Firmwareversion.Text = ""
            End Sub)
        UseModbus()
        Run(Sub()
                Assert.True(Main.ConnModbus)
                Assert.Equal("Connected", Main.Connection.Text)
                Assert.Equal("42", Main.Nstart.Text)
                Assert.Equal("1.05", Main.Firmwareversion.Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub CanConnectOpensTheAdapterAndReadsStartCount()
        Run(Sub()
                If Main.ConnCAN Then Click(Main.DisconnectCAN)
            End Sub)
        UseCAN()
        Run(Sub()
                Assert.True(Main.ConnCAN)
                Assert.Equal("601", Main.AddressCAN)
                Assert.Equal("42", Main.Nstart.Text)
                Assert.Equal("1.5", Main.Firmwareversion.Text)
            End Sub)
    End Sub

End Class
