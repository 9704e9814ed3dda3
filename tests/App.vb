Imports System.Collections.Concurrent
Imports System.Reflection
Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Starts the program once as its own start does (My.Application with Form1 as the main form) on
''' one UI thread, runs each test's steps on that thread from a timer of its message loop, and
''' answers the message boxes the program shows, keeping their texts.
''' </summary>
Public Module App
    Public Messages As New List(Of String)
    Public Answer As DialogResult = DialogResult.Yes
    Public ReadOnly ModbusPortName As String = If(Environment.GetEnvironmentVariable("PRILENO_MODBUS_PORT"), "/dev/ttyACM0")
    Public ReadOnly CANPortName As String = If(Environment.GetEnvironmentVariable("PRILENO_CAN_PORT"), "/dev/ttyACM1")
    Public ReadOnly DriveLog As String = If(Environment.GetEnvironmentVariable("PRILENO_CABLE_DIR"), "/tmp/prileno-cable") & "/drive.log"
    ''' <summary>The Modbus message assembler's object choice as the start leaves it.</summary>
    Public SenderChoiceAtStart As Integer
    Private UiThread As Thread
    Private Pending As New ConcurrentQueue(Of Action)
    Private Busy As Boolean

    Public ReadOnly Property Main As Form1
        Get
            Return Application.OpenForms.OfType(Of Form1)().FirstOrDefault()
        End Get
    End Property

    Public Sub Start()
        If UiThread IsNot Nothing Then Return
        UiThread = New Thread(Sub()
                                  Dim Worker As New System.Windows.Forms.Timer With {.Interval = 20}
                                  AddHandler Worker.Tick, AddressOf Work
                                  Worker.Start()
                                  ' Mono fires no timer again while its Tick runs, so the boxes get a timer of their own.
                                  Dim Answerer As New System.Windows.Forms.Timer With {.Interval = 50}
                                  AddHandler Answerer.Tick, AddressOf AnswerMessageBoxes
                                  Answerer.Start()
                                  Global.PrileNo.My.MyProject.Application.Run(New String() {})
                              End Sub)
        UiThread.SetApartmentState(ApartmentState.STA)
        UiThread.IsBackground = True
        UiThread.Start()
        Do Until Main IsNot Nothing AndAlso Main.Visible
            Thread.Sleep(50)
        Loop
        Run(Sub() SenderChoiceAtStart = Main.ObjSender1Modbus.SelectedIndex)
    End Sub

    ''' <summary>Runs the steps on the program's UI thread and waits for them.</summary>
    Public Sub Run(Steps As Action)
        Start()
        Dim Done As New ManualResetEventSlim
        Dim Failure As Exception = Nothing
        Pending.Enqueue(Sub()
                            Try
                                Steps()
                            Catch ex As Exception
                                Failure = ex
                            End Try
                            Done.Set()
                        End Sub)
        Done.Wait()
        If Failure IsNot Nothing Then Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(Failure).Throw()
    End Sub

    Public Function Run(Of T)(Steps As Func(Of T)) As T
        Dim Result As T
        Run(Sub() Result = Steps())
        Return Result
    End Function

    ''' <summary>Connects over Modbus to the node from the Connection pane, closing CAN first.</summary>
    Public Sub UseModbus(Optional Node As Integer = 1)
        Run(Sub()
                If Main.ConnCAN Then Click(Main.DisconnectCAN)
                If Main.ConnModbus AndAlso Main.AddressDecimal = Node Then Return
                If Main.ConnModbus Then Click(Main.DisconnectModbus)
                Main.NodeIDModbus.Value = Node
                Main.COMportModbus.SelectedItem = ModbusPortName
                Click(Main.ConnectModbus)
            End Sub)
    End Sub

    ''' <summary>Connects over CAN to the node from the Connection pane, closing Modbus first.</summary>
    Public Sub UseCAN(Optional Node As Integer = 1)
        Run(Sub()
                If Main.ConnModbus Then Click(Main.DisconnectModbus)
                If Main.ConnCAN AndAlso Main.AddressDecimal = Node Then Return
                If Main.ConnCAN Then Click(Main.DisconnectCAN)
                Main.NodeIDCAN.Value = Node
                Main.COMPortCAN.SelectedItem = CANPortName
                Click(Main.ConnectCAN)
            End Sub)
    End Sub

    ''' <summary>The stand-in's log lines written since the given count of lines.</summary>
    Public Function DriveLogSince(Lines As Integer) As String()
        Return IO.File.ReadAllLines(DriveLog).Skip(Lines).ToArray()
    End Function

    Public Function DriveLogLines() As Integer
        Return IO.File.ReadAllLines(DriveLog).Length
    End Function

    ''' <summary>Clicks a control as the user does, also when its pane is hidden.</summary>
    Public Sub Click(Target As Object)
        Dim OnClick = Target.GetType().GetMethod("OnClick", BindingFlags.Instance Or BindingFlags.NonPublic)
        OnClick.Invoke(Target, {EventArgs.Empty})
    End Sub

    Private Sub AnswerMessageBoxes(sender As Object, e As EventArgs)
        For Each Shown As Form In Application.OpenForms.Cast(Of Form).ToList()
            If Shown.GetType().Name = "MessageBoxForm" Then
                Messages.Add(Shown.GetType().GetField("msgbox_text", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(Shown))
                Shown.DialogResult = Answer
            End If
        Next
    End Sub

    Private Sub Work(sender As Object, e As EventArgs)
        If Busy Then Return
        Busy = True
        Dim Steps As Action = Nothing
        While Pending.TryDequeue(Steps)
            Steps()
        End While
        Busy = False
    End Sub
End Module
