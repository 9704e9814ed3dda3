''' <summary>
''' Tests connecting, disconnecting, node search, node id and CAN bit rate changes, and register
''' read-back over the Modbus and CAN connections of the main form. Every test drives form controls
''' inside Run, then checks the form's state, the captured Messages or the drive's log. A log check
''' first takes the DriveLogLines count. It then looks only at lines written after that count,
''' polling through DriveLogged. Tests that change the drive's node id or bit rate put it back in a
''' Finally block, because the other tests talk to node 1 at its starting rate.
''' </summary>
Public Class ConnectionTests

    <Fact>
    Public Sub ModbusConnectReadsStartCountAndFirmwareVersion()
        Run(Sub()
                ' Disconnecting first makes UseModbus open a fresh connection. Blanking the two
                ' boxes means the asserted values can only come from reads made during that
                ' connect.
                If Main.ConnModbus Then Click(Main.DisconnectModbus)
                Main.Nstart.Text = ""
                Main.Firmwareversion.Text = ""
                Main.StopControlBoxModbus.SelectedItem = "Two"
            End Sub)
        UseModbus()
        Run(Sub()
                Assert.True(Main.ConnModbus)
                Assert.Equal("Connected", Main.Connection.Text)
                Assert.Equal("42", Main.Nstart.Text)
                Assert.Equal("1.05", Main.Firmwareversion.Text)
                ' The stop bits chosen before connecting are the port's.
                Assert.Equal(IO.Ports.StopBits.Two, Main.ModbusPort.StopBits)
                ' One stop bit is chosen again so the Two picked above does not carry into later
                ' connects.
                Main.StopControlBoxModbus.SelectedItem = "One"
            End Sub)
    End Sub

    <Fact>
    Public Sub CanConnectOpensTheAdapterAndReadsStartCount()
        Run(Sub()
                ' Disconnecting first makes UseCAN go through a full opening of the adapter.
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

    <Fact>
    Public Sub DisconnectClosesThePortsAndTheCanAdapter()
        UseCAN()
        ' The count of log lines taken before the disconnect lets DriveLogged look only at lines
        ' written after it.
        Dim Lines = DriveLogLines()
        Run(Sub()
                Click(Main.DisconnectCAN)
                Assert.False(Main.ConnCAN)
                Assert.False(Main.CANPort.IsOpen)
                Assert.Equal("Disconnected", Main.Connection.Text)
            End Sub)
        Assert.True(DriveLogged(Lines, "CAN <- C  adapter closed"))
        ' The program is reconnected over Modbus so the Modbus disconnect is also checked on an
        ' open port.
        UseModbus()
        Run(Sub()
                Click(Main.DisconnectModbus)
                Assert.False(Main.ConnModbus)
                Assert.False(Main.ModbusPort.IsOpen)
                Assert.Equal("Disconnected", Main.Connection.Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub SearchReportsTheStandInsNodesAndSearchAllKeepsBoth()
        UseModbus()
        Run(Sub()
                ' Search-all is on only for the Modbus search. It is cleared straight after, so it
                ' does not carry into the CAN search or later tests.
                Main.SearchAllCheckM.Checked = True
                Click(Main.SearchModbus)
                Main.SearchAllCheckM.Checked = False
            End Sub)
        Assert.Equal("Node-id found:" & vbCrLf & vbCrLf & ".1" & vbCrLf & ".5", LastMessage())
        UseCAN()
        Run(Sub() Click(Main.SearchCAN))
        Assert.Equal("Node-id found:" & vbCrLf & vbCrLf & ".1", LastMessage())
    End Sub

    <Fact>
    Public Sub ModbusNodeIdChangeEndsWithTheDriveAnsweringAtTheNewId()
        ' The Finally block brings the drive back to node 1 even when an assertion fails, since
        ' the other tests connect to node 1.
        Try
            ChangeNodeIdOverModbus(1, 12)
            Run(Sub()
                    Assert.True(Main.ConnModbus)
                    Assert.Equal("42", Main.Nstart.Text)
                End Sub)
        Finally
            ChangeNodeIdOverModbus(12, 1)
        End Try
    End Sub

    <Fact>
    Public Sub BaudRateChangeOverEachBusEndsInBaudRateChanged()
        ' The drive runs at 125 kbit/s (code 5); 250 and 500 kbit/s (codes 6 and 7) are new to it.
        Try
            UseModbus()
            Dim Lines = DriveLogLines()
            ' List index 3 is logged as code 6 and index 4 as code 7, so each list index is three
            ' below its code.
            Run(Sub() ChangeBaudRate(3))
            Assert.Equal("Baud rate changed!", LastMessage())
            Assert.True(DriveLogged(Lines, "node 1: write holding 01C5 x2 = 0C AD 00 00; CAN bit rate code 6 stored"))
            UseCAN()
            Lines = DriveLogLines()
            Run(Sub() ChangeBaudRate(4))
            Assert.Equal("Baud rate changed!", LastMessage())
            Assert.True(DriveLogged(Lines, "write 2015/00 = AD 0C; CAN bit rate code 7 stored"))
        Finally
            ' Index 2, which is code 5 by that offset, is sent over CAN to return the drive to its
            ' starting rate.
            UseCAN()
            Run(Sub() ChangeBaudRate(2))
        End Try
    End Sub

    <Fact>
    Public Sub HoldingRegisterReadsBackOverEachPort()
        UseModbus()
        Run(Sub()
                Main.ObjSender1Modbus.SelectedItem = "Object 2031"
                Main.ObjSender2Modbus.SelectedItem = "Write"
                Main.ObjSender3Modbus.Text = "1234"
                Click(Main.ObjSenderModbus)
                Main.ObjSender1Modbus.SelectedItem = "Object 2031"
                Main.ObjSender2Modbus.SelectedItem = "Read"
                Click(Main.ObjSenderModbus)
                ' The pause gives the read reply time to reach the grid before row 0 is taken as
                ' that reply. 0x04D2 is 1234, the value written just before.
                Main.WaitertimeC(20)
                Dim Reply = Main.DataGridModbus.Rows(0)
                Assert.Equal("RX", Reply.Cells(0).Value)
                Assert.Equal("03", Reply.Cells(2).Value)
                Assert.Equal("04D2", Reply.Cells(5).Value)
            End Sub)
        UseCAN()
        Run(Sub()
                Main.NodeidExpedited.Value = 1
                Main.IndexExp.Text = "2031"
                Main.SubindexExp.Text = "0"
                Main.Mexdatatype.SelectedItem = "UINT16"
                Main.ValueExp.Text = "4321"
                Click(Main.WriteExped)
                Click(Main.ReadExped)
                Dim Reply = Main.DataGridCAN.Rows(0)
                Assert.Equal("RX", Reply.Cells(0).Value)
                ' 4321 is 0x10E1, so the reply shows its bytes low first, E1 then 10, padded with
                ' zeros to four bytes.
                Assert.Equal("E1100000", Reply.Cells(5).Value)
            End Sub)
    End Sub

    ''' <summary>Changes the node id from the Connection pane over Modbus, lets the drive take it with
    ''' an NMT reset communication over CAN and connects over Modbus to the new id.</summary>
    Private Sub ChangeNodeIdOverModbus(OldId As Integer, NewId As Integer)
        UseModbus(OldId)
        Run(Sub()
                Main.NewAddressValue.Text = NewId
                Click(Main.SendNewAddr)
            End Sub)
        Assert.Equal("ID address changed!", LastMessage())
        UseCAN(OldId)
        Dim Lines = DriveLogLines()
        Run(Sub()
                ' Broadcast is off, so the reset reaches only the old id. The log line then shows
                ' that node renumbered.
                Main.BroadcastNMT.Checked = False
                Main.NodeNMT.Value = OldId
                Click(Main.ResetCommNMT)
            End Sub)
        Assert.True(DriveLogged(Lines, $"node {OldId}: now node {NewId}"))
        ' Blanking the start count lets the caller's check for "42" prove that UseModbus read it
        ' afresh at the new id.
        Run(Sub() Main.Nstart.Text = "")
        UseModbus(NewId)
    End Sub

    ''' <summary>Picks the CAN bit rate list entry and sends it with its button.</summary>
    Private Sub ChangeBaudRate(Index As Integer)
        ' The second child control of the bit rate group is its combo box. Its indexes map to
        ' codes as traced in the bit rate test.
        Dim Rate As ComboParameter = Main.CCANbitrate.Controls(1)
        Rate.ComboBox.SelectedIndex = Index
        Click(Main.SendNewBaud)
    End Sub

    ''' <summary>Waits up to five seconds for a stand-in log line, since the given count, holding the text.</summary>
    Private Function DriveLogged(Lines As Integer, Text As String) As Boolean
        ' Fifty tries with 100 ms sleeps make up the five seconds. The function returns False
        ' rather than failing, so the caller's Assert.True reports the miss.
        For Tries = 1 To 50
            If DriveLogSince(Lines).Any(Function(Line) Line.Contains(Text)) Then Return True
            Threading.Thread.Sleep(100)
        Next
        Return False
    End Function

    Private Function LastMessage() As String
        ' The message list is read inside Run. LastOrDefault gives Nothing when no message was
        ' shown.
        Return Run(Function() Messages.LastOrDefault())
    End Function

End Class
