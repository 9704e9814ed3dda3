Imports System.Threading

Public Class CanToolTests

    <Fact>
    Public Sub NmtStopReachesTheNodeAsItsState()
        UseCAN()
        Dim Before = DriveLogLines()
        Run(Sub()
                ' With broadcast off the NMT command goes to node 5 alone, so the expected frame
                ' is id 000, DLC 2, data 02 05.
                Main.BroadcastNMT.Checked = False
                Main.NodeNMT.Value = 5
                Click(Main.EStopNMT)
            End Sub)
        Dim Stopped = WaitForDriveLog(Before, "CAN <- t00020205  node 5 [STOPPED]: NMT 02 -> STOPPED")
        ' Node 5 is put back to pre-operational before the assertion, so a failed wait still
        ' leaves the node as later tests expect.
        Run(Sub() Click(Main.EPreOperatNMT))
        WaitForDriveLog(Before, "NMT 80 -> PRE-OPERATIONAL")
        Assert.True(Stopped)
    End Sub

    <Fact>
    Public Sub SyncButtonSendsOneSyncFrame()
        UseCAN()
        Dim Before = DriveLogLines()
        ' The row count is taken before the click, so exactly one new grid row is checked.
        Dim Rows As Integer = Run(Function() Main.DataGridCAN.Rows.Count)
        Run(Sub() Click(Main.SyncButt))
        ' t0800 is id 080 with DLC 0, the SYNC frame with no data.
        Assert.True(WaitForDriveLog(Before, "CAN <- t0800  node 1"))
        Run(Sub()
                Assert.Equal(Rows + 1, Main.DataGridCAN.Rows.Count)
                Assert.Equal("08", Main.DataGridCAN.Rows(0).Cells(1).Value)
            End Sub)
        ' Assert.Single shows the click sent one SYNC, not a repeat.
        Assert.Single(DriveLogSince(Before).Where(Function(Line) Line.Contains("t0800  node 1")))
    End Sub

    <Fact>
    Public Sub ExpeditedReadOfAnotherNodeShowsItsValue()
        UseCAN()
        Dim Before = DriveLogLines()
        Run(Sub()
                Dim BootNode = BootNodePane()
                ' The pane is cleared to "0" first, so a "5" afterwards can only come from the
                ' read's reply.
                BootNode.Value("0")
                Main.NodeidExpedited.Value = 5
                Assert.Equal("605", Main.TXaddr.Text)
                Assert.Equal("585", Main.RXaddr.Text)
                Main.IndexExp.Text = "200D"
                Main.SubindexExp.Text = "0"
                Main.Mexdatatype.SelectedItem = "UINT8"
                ' The reply must be mapped by the expedited read's own branch, while ExpSDOOn is set.
                Dim MappedWhileExpSDOOn As Boolean
                ' Record runs on every change of the pane's text and captures ExpSDOOn at that
                ' moment, not after the click returns.
                Dim Record As EventHandler = Sub() MappedWhileExpSDOOn = Form1.ExpSDOOn
                AddHandler BootNode.Valuebox.TextChanged, Record
                Click(Main.ReadExped)
                RemoveHandler BootNode.Valuebox.TextChanged, Record
                Assert.False(Form1.ExpSDOOn)
                Assert.Equal("5", BootNode.GetValue())
                Assert.True(MappedWhileExpSDOOn)
            End Sub)
        ' Bytes 0D 20 00 in the request are index 200D, low byte first, and subindex 0.
        Assert.Contains(DriveLogSince(Before), Function(Line) Line.Contains("t60584F0D200000000000  node 5"))
    End Sub

    <Fact>
    Public Sub ExpeditedWriteStoresTheValueAndItsAcknowledgeSetsNoPane()
        UseCAN()
        Dim Before = DriveLogLines()
        Run(Sub()
                ' The pane is preset to 9, so an acknowledge that set the pane would show as a
                ' changed value.
                Dim Pane = Main.TextboxParametersPanes.First(Function(Shown) Shown IsNot Nothing AndAlso Shown.Name = "Obj2025")
                Pane.Value("9")
                Main.NodeidExpedited.Value = 1
                Main.IndexExp.Text = "2025"
                Main.SubindexExp.Text = "0"
                Main.Mexdatatype.SelectedItem = "UINT16"
                Main.ValueExp.Text = "1234"
                Click(Main.WriteExped)
                Assert.Equal("9", Pane.GetValue())
            End Sub)
        ' D2 04 is 1234 = 0x04D2 as a UINT16, low byte first.
        Assert.Contains(DriveLogSince(Before), Function(Line) Line.Contains("node 1 [PRE-OPERATIONAL]: write 2025/00 = D2 04"))
    End Sub

    <Fact>
    Public Sub ExpeditedReadOfACoilWordKeepsItsLampsAndWritesNothing()
        UseCAN()
        Run(Sub()
                Dim Lamp As CoilParameter = Main.SearchObj("InvertSpeedFeedback", Nothing)
                Lamp.Value(Lamp, "1")
                Main.WaitertimeC(20)
                ' The count is taken after setting the lamp and waiting, so Lines holds only what
                ' the read produced.
                Dim Before = DriveLogLines()
                Main.NodeidExpedited.Value = 1
                Main.IndexExp.Text = "2018"
                Main.SubindexExp.Text = "0"
                Main.Mexdatatype.SelectedItem = "UINT16"
                Click(Main.ReadExped)
                Dim LampAfterRead = Lamp.GetValue()
                Dim Lines = DriveLogSince(Before)
                ' The lamp is reset before the assertions run, so a failed assertion still leaves
                ' it cleared.
                Lamp.Value(Lamp, "0")
                Assert.Equal("1", LampAfterRead)
                Assert.Contains(Lines, Function(Line) Line.Contains("read 2018/00"))
                Assert.DoesNotContain(Lines, Function(Line) Line.Contains("write 2018"))
            End Sub)
    End Sub

    <Fact>
    Public Sub ExpeditedWriteOfAnEmptyOrRejectedValueSendsNothing()
        UseCAN()
        Dim Before = DriveLogLines()
        Run(Sub()
                Main.NodeidExpedited.Value = 1
                Main.IndexExp.Text = "2025"
                Main.SubindexExp.Text = "0"
                Main.Mexdatatype.SelectedItem = "UINT16"
                ' Both an empty text and a non-numeric text are tried; neither may reach the bus.
                For Each Typed In {"", "abc"}
                    Main.ValueExp.Text = Typed
                    Click(Main.WriteExped)
                Next
            End Sub)
        ' t601 is the SDO request id for node 1, so no request to node 1 may appear.
        Assert.DoesNotContain(DriveLogSince(Before), Function(Line) Line.Contains("CAN <- t601"))
    End Sub

    <Fact>
    Public Sub FirstModbusSendWithNoObjectChosenSendsTheCustomMessage()
        UseModbus()
        Dim Before = DriveLogLines()
        Run(Sub()
                ' The start's choice is restored because other tests change the assembler's
                ' selection and test order is not fixed.
                Main.ObjSender1Modbus.SelectedIndex = SenderChoiceAtStart
                Main.AddressBox.Text = ""
                Main.MessageCustom.Text = "010300490001"
                Click(Main.ObjSenderModbus)
            End Sub)
        Assert.True(WaitForDriveLog(Before, "node 1: read holding 0049 x1"))
    End Sub

    <Fact>
    Public Sub ModbusAssemblerConvertsAndReadsTheObjectsRegister()
        UseModbus()
        Dim Before = DriveLogLines()
        Run(Sub()
                Main.ObjSender1Modbus.SelectedItem = "Max current"
                Main.ObjSender2Modbus.SelectedItem = "Read"
                Click(Main.ObjSenderModbus)
                ' Max current is expected to map to register 004A, read with count 1 from slave
                ' 01.
                Assert.Equal("0103004A0001", Main.FinalMessageBox1.Text)
                Dim Waited = 0
                ' Polls up to about 100 waits for the reply row to reach the top of the grid.
                Do Until Main.DataGridModbus.Rows(0).Cells(0).Value = "RX" Or Waited > 100
                    Main.WaitertimeC(1)
                    Waited += 1
                Loop
                Assert.Equal({"RX", "01", "03", "", "02", "004A"}, Main.DataGridModbus.Rows(0).Cells.Cast(Of DataGridViewCell).Take(6).Select(Function(Cell) CStr(Cell.Value)))
            End Sub)
        Assert.Contains(DriveLogSince(Before), Function(Line) Line.Contains("node 1: read holding 004A x1"))
    End Sub

    Private Shared Function BootNodePane() As TextboxParameter
        Return Main.TextboxParametersPanes.First(Function(Pane) Pane IsNot Nothing AndAlso Pane.NameinList.Text = "Boot CAN node")
    End Function

    Private Shared Function WaitForDriveLog(Since As Integer, Text As String) As Boolean
        ' 50 tries of 50 ms give about 2.5 s; the method returns False instead of throwing, so
        ' each caller decides whether that fails the test.
        For Tries = 1 To 50
            If DriveLogSince(Since).Any(Function(Line) Line.Contains(Text)) Then Return True
            Thread.Sleep(50)
        Next
        Return False
    End Function

End Class
