''' <summary>
''' Sends the same four table requests through DataManagement.OneObjSender, first over Modbus and
''' then over CAN. The requests are reads of a holding, an input and a coil entry, and a write of 7
''' to a holding entry. The test checks the request frame each one produces in the drive log, with
''' Send running them in order inside Run and pausing between them.
''' </summary>
Public Class ParameterTableTests

    <Fact>
    Public Sub OneObjSenderBuildsTheFramesOfHoldInputAndCoilEntries()
        UseModbus()
        Dim Before = DriveLogLines()
        Send({"Max current", "read"}, {"Torque actual value", "read"}, {"Reset position", "read"}, {"Max torque", "write", "7"})
        Dim Modbus = DriveLogSince(Before)
        ' Modbus function codes 03, 04 and 01 read holding registers, input registers and coils,
        ' and 10 writes multiple registers. Each frame carries the entry's address and count.
        Assert.Contains(Modbus, Function(Line) Line.Contains("MB  <- 01 03 00 4A 00 01"))
        Assert.Contains(Modbus, Function(Line) Line.Contains("MB  <- 01 04 00 73 00 02"))
        Assert.Contains(Modbus, Function(Line) Line.Contains("MB  <- 01 01 00 0B 00 01"))
        Assert.Contains(Modbus, Function(Line) Line.Contains("MB  <- 01 10 00 49 00 01 02 00 07"))
        UseCAN()
        Before = DriveLogLines()
        Send({"Max current", "read"}, {"Torque actual value", "read"}, {"Reset position", "read"}, {"Max torque", "write", "7"})
        Dim Can = DriveLogSince(Before)
        Assert.Contains(Can, Function(Line) Line.Contains("CAN <- t60184B73600000000000"))
        Assert.Contains(Can, Function(Line) Line.Contains("CAN <- t60184B77600000000000"))
        Assert.Contains(Can, Function(Line) Line.Contains("CAN <- t60184B18200000000000"))
        Assert.Contains(Can, Function(Line) Line.Contains("CAN <- t60182B72600007000000"))
    End Sub

    Private Shared Sub Send(ParamArray Requests As String()())
        Run(Sub()
                For Each Request In Requests
                    ' ElementAtOrDefault gives Nothing as the value for a read, which has no third
                    ' item.
                    DataManagement.OneObjSender(Request(0), Request(1), Request.ElementAtOrDefault(2), False)
                    Main.WaitertimeC(10)
                Next
            End Sub)
    End Sub

End Class
