' Runs the form's two serial links, one for Modbus and one for CAN, and the handlers for sending
' messages, the menu, configuration files and the oscilloscope timers. The init methods fill the
' setting combo boxes. ConnectModbus_Click reads those boxes, falling back to each list's first
' entry, opens the port, then polls the drive with fixed requests until the start and firmware
' fields fill or retries run out. Closing goes from ClosePort to ClosePortCAN or ClosePortModbus,
' then to the matching status method, which resets the Connection label and disposes the port. The
' ConnModbus and ConnCAN flags decide whether later combo-box changes reach an open port.
Imports System.Windows.Forms
Imports System.Drawing.Printing
Imports System.IO.Ports
Imports ScottPlot
Imports System.Threading
Imports System.Drawing
Imports System.Runtime.InteropServices
Imports System.Drawing.Imaging
Imports Microsoft.VisualBasic
Imports System.IO

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Serial port for Modbus traffic; its timeouts are set in InModbusport and its line settings
    ''' in ConnectModbus_Click.
    ''' </summary>
    Public WithEvents ModbusPort As System.IO.Ports.SerialPort
    ''' <summary>
    ''' Serial port for CAN traffic; ClosePortCAN sends "C" plus carriage return on it before
    ''' closing.
    ''' </summary>
    Public WithEvents CANPort As System.IO.Ports.SerialPort

    ''' <summary>
    ''' Fills the Modbus setting lists and sets 180 ms read and write timeouts. Item order matters:
    ''' ConnectModbus_Click selects index 0 when nothing is chosen, so "19200" and "8" must stay
    ''' first to match the defaults it writes to the port.
    ''' </summary>
    Public Sub InModbusport() 'Initialize Modbus

        COMportModbus.Items.Clear()
        For Each sp As String In My.Computer.Ports.SerialPortNames
            COMportModbus.Items.Add(sp) ' Get All Available COM Ports
        Next

        ' Setting Sorted after adding still sorts the existing items, so index 0 is the
        ' alphabetically first port name.
        COMportModbus.Sorted = True 'Sort List
        'Baudrates
        BaudrateModbus.Items.Add("19200")
        BaudrateModbus.Items.Add("38400")
        BaudrateModbus.Items.Add("57600")
        BaudrateModbus.Items.Add("115200")


        ParityModbus.Items.Add("Even")
        ParityModbus.Items.Add("Odd")
        ParityModbus.Items.Add("None")

        BitsBoxModbus.Items.Add("8")
        BitsBoxModbus.Items.Add("7")
        BitsBoxModbus.Items.Add("6")
        BitsBoxModbus.Items.Add("5")

        StopControlBoxModbus.Items.Add("One")
        StopControlBoxModbus.Items.Add("Two")

        ModbusPort.ReadTimeout = 180
        ModbusPort.WriteTimeout = 180
    End Sub

    ''' <summary>
    ''' Fills the CAN port, baud and parity lists and sets 150 ms timeouts. The labels must match
    ''' BaudRateBox_SelectedIndexChanged and ParityBox_SelectedIndexChanged exactly, since those
    ''' compare text.
    ''' </summary>
    Public Sub InCANport() 'Initialize CAN port

        COMPortCAN.Items.Clear()
        For Each sp As String In My.Computer.Ports.SerialPortNames
            COMPortCAN.Items.Add(sp) ' Get All Available COM Ports
        Next

        COMPortCAN.Sorted = True 'Sort List

        'Baudrates
        BaudRateBox.Items.Clear()
        BaudRateBox.Items.Add("10 kBaud")
        BaudRateBox.Items.Add("20 kBaud")
        BaudRateBox.Items.Add("50 kBaud")
        BaudRateBox.Items.Add("100 kBaud")
        BaudRateBox.Items.Add("125 kBaud")
        BaudRateBox.Items.Add("250 kBaud")
        BaudRateBox.Items.Add("500 kBaud")
        BaudRateBox.Items.Add("800 kBaud")
        BaudRateBox.Items.Add("1 MBaud")

        ParityBox.Items.Clear()
        ParityBox.Items.Add("None")
        ParityBox.Items.Add("Odd")
        ParityBox.Items.Add("Even")
        ParityBox.Items.Add("Mark")
        ParityBox.Items.Add("Space")


        CANPort.WriteTimeout = 150
        CANPort.ReadTimeout = 150

    End Sub

    ''' <summary>
    ''' Resets the Connection label to "Disconnected" on a grey background, then disposes
    ''' ModbusPort. When the port is already closed it calls ClosePort. Callers must clear
    ''' ConnModbus first so that this call does not re-enter ClosePortModbus.
    ''' </summary>
    Public Sub PortConnStatusModbus()

        If ModbusPort.IsOpen Then
            If Connection.Text = "Connected" Then
                Connection.BackColor = Color.DarkGray
                ModbusPort.RtsEnable = True
                ModbusPort.DtrEnable = True
                ConnCAN = False
                Connection.Text = "Disconnected"
            End If
        ElseIf Not ModbusPort.IsOpen Then
            Connection.BackColor = Color.DarkGray
            ModbusPort.RtsEnable = True
            ModbusPort.DtrEnable = True
            ConnCAN = False
            ClosePort()
            Connection.Text = "Disconnected"
        End If
        ' Runs on both branches, so the port object is disposed after every status update.
        ModbusPort.Dispose()
    End Sub


    ''' <summary>
    ''' Opens the Modbus link and identifies the drive. If the port is already open it only marks
    ''' the link as connected and returns, without repeating the identification polls below.
    ''' </summary>
    Private Sub ConnectModbus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ConnectModbus.Click  'Establish connection with modbus protocol

        Try


            AddressDecimal = NodeIDModbus.Value
            ' Node ID as two uppercase hex digits prefixed to every request, e.g. 10 gives "0A"
            ' and 255 gives "FF".
            AddressHex = $"{AddressDecimal:X2}"

            If ModbusPort.IsOpen Then

                WaitertimeC(3)

                Connection.Text = "Connected"

                Connection.BackColor = Color.Chartreuse

                ConnModbus = True
                Return

            Else ' If the COM port is closed, try to open it
                ' With no port selected the first listed port is used; if the list is empty,
                ' Items(0) throws and the outer Catch shows the message.
                If COMportModbus.SelectedItem Is Nothing Then 'if it's nothing set the selection to item 0
                    ModbusPort.PortName = COMportModbus.Items(0)
                    COMportModbus.SelectedIndex = 0
                Else
                    ModbusPort.PortName = COMportModbus.SelectedItem  'set the value of COM Port
                End If

                If BaudrateModbus.SelectedItem Is Nothing Then
                    ModbusPort.BaudRate = 19200  ' if it's nothing, default value 19.2 K
                    BaudrateModbus.SelectedIndex = 0
                Else
                    ' The selected text, e.g. "115200", is converted to the integer baud rate by
                    ' late binding.
                    ModbusPort.BaudRate = BaudrateModbus.SelectedItem ' set the value of baudrate
                End If

                If BitsBoxModbus.SelectedItem Is Nothing Then
                    ModbusPort.DataBits = 8  ' if nothing 8 data bit
                    BitsBoxModbus.SelectedIndex = 0
                Else
                    ModbusPort.DataBits = BitsBoxModbus.SelectedItem ' set new value of data bit
                End If


                If ParityModbus.SelectedItem Is Nothing Then
                    ModbusPort.Parity = Parity.Even 'set default value for parity control
                    ParityModbus.SelectedItem = "Even" 'set the combobox equal to default value
                Else

                    ' Starts at Even so a selection of "Even", or any text not matched below,
                    ' leaves the port at even parity.
                    Dim selectedItem As Parity = Parity.Even 'set a variable type parity
                    If ParityModbus.SelectedItem = "Even" Then 'standard initializzation

                    ElseIf ParityModbus.SelectedItem = "Odd" Then
                        selectedItem = Parity.Odd

                    ElseIf ParityModbus.SelectedItem = "None" Then
                        selectedItem = Parity.None

                    End If
                    ModbusPort.Parity = selectedItem 'set parity

                End If

                ' When a stop-bit item is already selected, the port takes that value here.
                If StopControlBoxModbus.SelectedItem Is Nothing Then
                    ModbusPort.StopBits = StopBits.One 'without a selection set 1 stop bit
                    StopControlBoxModbus.SelectedItem = "One" 'combobox set as 1 stop bit
                ElseIf StopControlBoxModbus.SelectedItem = "Two" Then
                    ModbusPort.StopBits = StopBits.Two
                Else
                    ModbusPort.StopBits = StopBits.One
                End If


                'We can open the comport after initialization
                Try
                    ModbusPort.Open() 'Open port
                    ConnModbus = True 'connection free to read and write
                    ' A failed Open only shows the error; the IsOpen check below then skips the
                    ' whole identification sequence.
                    WaitertimeC(2)
                Catch ex As Exception
                    MsgBox(ex.Message, vbCritical, "") 'If error show error message
                End Try

            End If


            If ModbusPort.IsOpen Then 'If port is opened

                UsedPort = COMportModbus.SelectedItem
                Connection.BackColor = Color.Chartreuse
                ConnModbus = True 'Variable True value
                ModbusPort.RtsEnable = True
                ModbusPort.DtrEnable = True
                Connection.Text = "Connected" 'Connection status-text
                NstartRequest = True

                ' First poll: resends one fixed request, framed by ModbusWriteCRCalc and logged by
                ' ModbusWriteLog, until Nstart.Text is no longer empty or TimePassed exceeds 1.
                ' seeTime(True) before the loop and seeTime(False) on each pass drive TimePassed.
                While True

                    LongModbusMessage = True

                    seeTime(True)

                    Do

                        DataManagement.ModbusWriteLog(DataConvert.ModbusWriteCRCalc(AddressHex & "0400690001"))
                        Thread.Sleep(50 + Readingwait) 'Wait before reading another command
                        WaitertimeC(3)
                        seeTime(False)
                    Loop Until TimePassed > 1 Or Nstart.Text <> ""


                    ' On an empty result the wait grows by 25 ms and the round repeats, e.g. three
                    ' failed rounds add 75 ms to every later sleep. ReadTried is not reset in this
                    ' method, so rounds used here count against the firmware poll below.
                    If Nstart.Text = "" And ReadTried < 8 Then

                        Readingwait = Readingwait + 25
                        ReadTried = ReadTried + 1

                    Else
                        Exit While

                    End If

                End While

                ' Second poll, same pattern, waits for Firmwareversion.Text. Once it fills, or
                ' after eight tries, it switches to the channel-selection request.
                While True

                    seeTime(True)

                    Do
                        DataManagement.ModbusWriteLog(DataConvert.ModbusWriteCRCalc(AddressHex & "2B0E0100"))
                        Thread.Sleep(50 + Readingwait) 'Wait before reading another command

                        WaitertimeC(3)
                        seeTime(False)
                    Loop Until TimePassed > 1 Or Firmwareversion.Text <> ""


                    If Firmwareversion.Text = "" And ReadTried < 8 Then

                        Readingwait = Readingwait + 25
                        ReadTried = ReadTried + 1

                    Else

                        LongModbusMessage = False
                        NstartRequest = False

                        ' Raised before the channel request; the loop below ends when it is
                        ' cleared or TimePassed exceeds 3.
                        Oscilloscope.MbChSelectionON = True

                        seeTime(True)

                        Do
                            ' MemoIndex is set to "0000" before every send in this loop.
                            MemoIndex = "0000"

                            DataManagement.ModbusWriteLog(DataConvert.ModbusWriteCRCalc(AddressHex & "0300000002"))
                            Thread.Sleep(50 + Readingwait) 'Wait before reading another command
                            WaitertimeC(3)
                            seeTime(False)
                        Loop Until TimePassed > 3 Or Oscilloscope.MbChSelectionON = False


                        ' Firmwareversion.Text is already filled or the tries are used up here, so
                        ' this normally exits the loop.
                        If Firmwareversion.Text = "" And ReadTried < 8 Then

                            Readingwait = Readingwait + 25
                            ReadTried = ReadTried + 1

                        Else

                            Exit While

                        End If

                    End If

                End While


                ' Clears the polling flags whichever way the loops ended.
                LongModbusMessage = False
                NstartRequest = False

                Oscilloscope.MbChSelectionON = False

            End If

        Catch ex As Exception
            MsgBox(ex.Message, vbCritical, "") 'If error show error message
        End Try


    End Sub

    ''' <summary>
    ''' Clears ConnModbus before the status update; PortConnStatusModbus can then call ClosePort
    ''' without recursing back here.
    ''' </summary>
    Public Sub ClosePortModbus() 'Close Modbus protocol's port
        ConnModbus = False

        If ModbusPort.IsOpen Then 'if port open
            ModbusPort.Close() 'close
        End If

        PortConnStatusModbus()

    End Sub
    ''' <summary>
    ''' Resets the CAN status label and disposes CANPort. In the open branch ConnCAN is set just
    ''' before its test, so the "C" line is always logged there.
    ''' </summary>
    Public Sub PortConnStatus_CAN()

        If CANPort.IsOpen Then
            If Connection.Text = "Connected" Then
                Connection.BackColor = Color.DarkGray
                CANPort.RtsEnable = True
                CANPort.DtrEnable = True
                ConnCAN = True
                Connection.Text = "Disconnected"
                If ConnCAN Then
                    DataManagement.CANWriteLog("C" & vbCrLf)
                End If
            End If
        ElseIf Not CANPort.IsOpen Then
            Connection.BackColor = Color.DarkGray
            CANPort.RtsEnable = True
            CANPort.DtrEnable = True
            ConnCAN = False
            Connection.Text = "Disconnected"
        End If
        CANPort.Dispose()

    End Sub

    ''' <summary>
    ''' Clears ConnCAN, sends "C" with a carriage return while the port is still open, closes it,
    ''' then updates the status.
    ''' </summary>
    Public Sub ClosePortCAN() 'Close CAN protocol's port
        ConnCAN = False
        If CANPort.IsOpen Then 'if port open
            CANPort.Write("C" & vbCr)
            CANPort.Close() 'close
        End If

        PortConnStatus_CAN()
    End Sub

    ''' <summary>
    ''' Closes whichever link is flagged as connected, CAN first when both flags are set.
    ''' </summary>
    Public Sub ClosePort()

        If ConnCAN Then
            ClosePortCAN()

        ElseIf ConnModbus Then
            ClosePortModbus()

        End If

    End Sub
#Region "Send one object (only value) -ModbusProtocol-"
    ''' <summary>
    ''' Three modes chosen by the inputs. An object picked in ObjSender1Modbus (index other than 0)
    ''' is sent through OneObjSender. Otherwise a filled AddressBox sends the converted
    ''' FinalMessageBox2 text. Otherwise MessageCustom is sent as typed.
    ''' </summary>
    Private Sub OneObjSend_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ObjSenderModbus.Click

        If ObjSender1Modbus.SelectedIndex <> 0 Then
            ConvertButtonM_Click(ConvertObjectM, Nothing)
            WaitertimeD(1)

            DataManagement.OneObjSender(ObjSender1Modbus.SelectedItem, ObjSender2Modbus.SelectedItem, ObjSender3Modbus.Text, False)
            ' Without the oscilloscope running the handler sleeps a fixed 150 ms for the reply.
            If Not OscilloOn Then
                Thread.Sleep(150)
            End If

            WaitertimeC(1)
            ' Going back to index 0 means the next click uses the address or custom-message path
            ' unless another object is picked.
            ObjSender1Modbus.SelectedIndex = 0

        ElseIf AddressBox.Text <> "" Then

            ConvertButtonM_Click(ConvertButtonM, Nothing)
            WaitertimeD(1)

            DataManagement.ModbusWriteLog(DataConvert.ModbusWriteCRCalc(FinalMessageBox2.Text))
            If Not OscilloOn Then
                Thread.Sleep(50)
            Else
                ' With the oscilloscope running the sleep follows Readingwait, which the
                ' connection polls may have raised.
                Thread.Sleep(Readingwait)
            End If
            WaitertimeC(1)

        Else
            DataManagement.ModbusWriteLog(DataConvert.ModbusWriteCRCalc(MessageCustom.Text))
            If Not OscilloOn Then
                Thread.Sleep(50)
            Else
                Thread.Sleep(Readingwait)
            End If
            WaitertimeC(1)

        End If
    End Sub
#End Region
#Region "Exit Button"
    ''' <summary>
    ''' Calls WaitertimeD(3) before closing the form.
    ''' </summary>
    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        WaitertimeD(3)
        Close()

    End Sub

#End Region
#Region "Function to assemble custom messages for CAN protocol"
    ''' <summary>
    ''' Sends a CAN message from the form's fields. Free text in CustomMess is sent unchanged only
    ''' when the SDO address and PDO address are both empty. IsDifferentMessage is set only for the
    ''' duration of that send.
    ''' </summary>
    Private Sub MessageAssembler_Click(sender As Object, e As EventArgs) Handles Sender.Click

        If CustomMess.Text <> "" And AddressW.Text = "" And PDOAddr.Text = "" Then
            IsDifferentMessage = True
            DataManagement.CANWriteLog(CustomMess.Text)
            TotMex.Text = CustomMess.Text
            IsDifferentMessage = False

        Else

            Dim SdoAddr As String
            Dim Length As String
            Dim Byte1 As String
            Dim Byte2 As String
            Dim Byte3 As String
            Dim Byte4 As String

            ' The PDO path needs all three PDO fields; if any is empty the SDO fields are used
            ' instead.
            If PDOAddr.Text = "" Or PDOlength.Text = "" Or PDOdata.Text = "" Then

                SdoAddr = AddressW.Text
                Length = LengthW.Text
                Byte1 = DataB1.Text
                ' Swaps the two character pairs of DataB2: "1234" becomes "3412". Shorter text is
                ' padded with leading zeros to four characters; characters after the fourth are
                ' dropped.
                Byte2 = DataB2.Text.PadLeft(4, "0"c).Substring(2, 2) & DataB2.Text.PadLeft(4, "0"c).Substring(0, 2)
                Byte3 = DataB3.Text
                Byte4 = DataB4.Text

                ' The fields are sent joined with no separators, e.g. "601", "8", "2B" give
                ' "6018…"; TotMex shows the same parts separated by spaces.
                DataManagement.CANWriteLog(SdoAddr & Length & Byte1 & Byte2 & Byte3 & Byte4)
                TotMex.Text = (SdoAddr + " " + Length + " " + Byte1 + " " + Byte2 + " " + Byte3 + " " + Byte4)

            Else

                SdoAddr = PDOAddr.Text
                Length = PDOlength.Text
                Byte4 = PDOdata.Text

                ' Only address, length and data are sent on the PDO path.
                DataManagement.CANWriteLog(SdoAddr & Length & Byte4)
                TotMex.Text = (SdoAddr + " " + Length + " " + Byte4)

            End If
        End If

    End Sub

#End Region

#Region "Create a file for the EDS file"
    ''' <summary>
    ''' Delegates EDS file creation to CreateAddingfile.NewEdsFile.
    ''' </summary>
    Sub CreateEds_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CreateEds.Click
        CreateAddingfile.NewEdsFile()
    End Sub
#End Region

#Region "Create a file for the XDD file"
    ''' <summary>
    ''' Delegates XDD file creation to CreateAddingfile.NewXddFile.
    ''' </summary>
    Sub CreateXdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CreateXdd.Click
        CreateAddingfile.NewXddFile()
    End Sub
#End Region

    ''' <summary>
    ''' Keeps only the characters of a number: digits, the first "." or "," (written as the
    ''' culture's decimal separator), one "e" after a digit, and a sign at the start or right after
    ''' "e". Example: "-1.5e+3x" gives "-1,5e+3" where the separator is ",".
    ''' </summary>
    Function TextController1(ByVal sender As String)
        Dim TextNumber = ""

        Dim ToControl As String
        Dim ExponentialZoom As Boolean = False
        Dim DotZoom As Boolean = False
        Dim Start As Boolean = False
        Dim ValueNumberZoom As Boolean = False
        Dim ClosedZoom As Boolean = False
        Dim ErrorZoom As Boolean = False


        ' Mid is 1-based, so i runs from 1 to the length; an empty input returns an empty string.
        For i = 1 To sender.Length


            ToControl = Mid(sender, i, 1)


            If ToControl >= "0" And ToControl <= "9" Then


                ValueNumberZoom = True
                TextNumber = TextNumber & ToControl

            End If


            ' Only the first separator is kept, e.g. "1.2.3" gives "1,23" where the separator is
            ' ",".
            If (ToControl = "." Or ToControl = ",") And DotZoom = False And ClosedZoom = False And ErrorZoom = False Then

                DotZoom = True
                TextNumber = TextNumber & System.Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator

            End If

            ' An "e" counts only after at least one digit, e.g. "e5" gives "5".
            If ToControl = "e" And ExponentialZoom = False And ValueNumberZoom = True And ClosedZoom = False And ErrorZoom = False Then


                ExponentialZoom = True

                ' Clearing these lets a single sign follow the exponent, as in "1e-3".
                Start = False
                ValueNumberZoom = False


                TextNumber = TextNumber & ToControl

            End If

            ' A sign is accepted only before any digit of the current part, e.g. "1-2" gives "12"
            ' because the digit already set ValueNumberZoom.
            If (ToControl = "+" Or ToControl = "-") And Start = False And ValueNumberZoom = False And ErrorZoom = False Then

                Start = True
                TextNumber = TextNumber & ToControl

            End If

        Next

        sender = TextNumber

        Return TextNumber

    End Function

#Region "Software configuration saving"

    ''' <summary>
    ''' Loads a .tmc configuration through modSettings.LoadSettings. IsLoadingfile stays raised
    ''' while the dialog and load run and is cleared even when the dialog is cancelled.
    ''' </summary>
    Private Sub LoadClick(sender As Object, e As EventArgs) Handles LoadToolStripMenuItem.Click


        IsLoadingfile = True
        Dim ofd As New OpenFileDialog
        ofd.InitialDirectory = Environment.CurrentDirectory
        ofd.Filter = "BRAROTIA configuration file (*.tmc)|*.TMC"

        Dim ListCommands(2)() As String

        ReDim Preserve ListCommands(0)(20), ListCommands(1)(20), ListCommands(2)(20)


        If (ofd.ShowDialog(Me) = DialogResult.OK) Then

            ' Starts the progress bar with 5 as its second argument and advances it twice before
            ' loading.
            ProgressBarManage("start", 5, 1)
            ProgressBarManage("add", 1, 1)
            ProgressBarManage("add", 1, 1)


            modSettings.LoadSettings(ofd.FileName)
            WaitertimeD(3)

            MsgBox("Configuration Loaded!", MsgBoxStyle.Information)

        End If
        IsLoadingfile = False


    End Sub

    ''' <summary>
    ''' Saves the configuration only while a CAN or Modbus link is flagged as connected; otherwise
    ''' it asks the user to connect first.
    ''' </summary>
    Private Sub SaveClick(sender As Object, e As EventArgs) Handles SaveToolStripMenuItem.Click
        If ConnCAN = True Or ConnModbus = True Then

            Dim sfd = New SaveFileDialog

            sfd.InitialDirectory = Environment.CurrentDirectory
            sfd.Filter = "BRAROTIA configuration file (*.tmc)|*.TMC"


            If (sfd.ShowDialog(Me) = DialogResult.OK) Then
                Dim filePath = sfd.FileName
                Dim fileName = sfd.FileName

                Try
                    ' An existing file is deleted before writing; a failed delete is ignored and
                    ' SaveValues still runs.
                    File.Delete(fileName)
                Catch

                End Try

                ProgressBarManage("start", 5, 1)
                ProgressBarManage("add", 1, 1)
                ProgressBarManage("add", 1, 1)

                modSettings.SaveValues(sfd.FileName)

                MsgBox("Configuration saved!", MsgBoxStyle.Information)
            End If

        Else

            MsgBox("For saving a configuration, try to connect the drive first", MsgBoxStyle.Information)

        End If

    End Sub

    ''' <summary>
    ''' Render timer: the axis limits are set before and after rendering, RenderT counts the frames,
    ''' and the plot is cleared so the next tick redraws it from scratch.
    ''' </summary>
    Private Sub OscilloTime_Tick(sender As Object, e As EventArgs) Handles OscilloUpdate.Tick

        Oscilloscope.SetLimitsAxis()

        ' Actually render the plot on the WinForms surface
        Oscilloscope.DataPlot1.Render(False, False)

        Oscilloscope.SetLimitsAxis()

        Oscilloscope.RenderT = Oscilloscope.RenderT + 1


        Oscilloscope.DataPlot1.Plot.Clear()
    End Sub

    ''' <summary>
    ''' Calculation timer: updates the render and sample rate figures, then the plot colours.
    ''' </summary>
    Private Sub OscilloCalculate_Tick(sender As Object, e As EventArgs) Handles OscilloCalculate.Tick

        Oscilloscope.RenderandSampleRate()
        Oscilloscope.BindColors()

    End Sub

#End Region


#Region "Check changed value of the port settings"

    ''' <summary>
    ''' Changes reach the open port only while ConnModbus is set; otherwise the boxes are read at
    ''' the next connect.
    ''' </summary>
    Private Sub BaudrateModbus_SelectedIndexChanged(sender As Object, e As EventArgs) Handles BaudrateModbus.SelectedIndexChanged

        If ConnModbus Then
            ModbusPort.BaudRate = BaudrateModbus.Text
        End If

    End Sub

    Private Sub ParityModbus_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ParityModbus.SelectedIndexChanged

        If ConnModbus Then

            ' Mark and Space are handled although InModbusport lists only Even, Odd and None.
            If ParityModbus.Text = "None" Then
                ModbusPort.Parity = Parity.None

            ElseIf ParityModbus.Text = "Odd" Then
                ModbusPort.Parity = Parity.Odd

            ElseIf ParityModbus.Text = "Even" Then
                ModbusPort.Parity = Parity.Even

            ElseIf ParityModbus.Text = "Mark" Then
                ModbusPort.Parity = Parity.Mark

            ElseIf ParityModbus.Text = "Space" Then
                ModbusPort.Parity = Parity.Space
            End If


        End If

    End Sub

    Private Sub BitsBoxModbus_SelectedIndexChanged(sender As Object, e As EventArgs) Handles BitsBoxModbus.SelectedIndexChanged

        If ConnModbus Then
            ModbusPort.DataBits = BitsBoxModbus.Text
        End If

    End Sub

    Private Sub StopControlBoxModbus_SelectedIndexChanged(sender As Object, e As EventArgs) Handles StopControlBoxModbus.SelectedIndexChanged

        If ConnModbus Then
            If StopControlBoxModbus.Text = "One" Then
                ModbusPort.StopBits = StopBits.One

            ElseIf StopControlBoxModbus.Text = "Two" Then
                ModbusPort.StopBits = StopBits.Two
            End If

        End If

    End Sub
    ''' <summary>
    ''' Maps the CAN baud label to its rate in baud, e.g. "125 kBaud" gives 125000, and applies it
    ''' only while ConnCAN is set.
    ''' </summary>
    Private Sub BaudRateBox_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BaudRateBox.SelectedIndexChanged


        If ConnCAN Then

            Dim aus As String = ""

            If BaudRateBox.Text = "10 kBaud" Then
                aus = "10000"

            ElseIf BaudRateBox.Text = "20 kBaud" Then
                aus = "20000"

            ElseIf BaudRateBox.Text = "50 kBaud" Then
                aus = "50000"

            ElseIf BaudRateBox.Text = "100 kBaud" Then
                aus = "100000"

            ElseIf BaudRateBox.Text = "125 kBaud" Then
                aus = "125000"

            ElseIf BaudRateBox.Text = "250 kBaud" Then
                aus = "250000"

            ElseIf BaudRateBox.Text = "500 kBaud" Then
                aus = "500000"

            ElseIf BaudRateBox.Text = "800 kBaud" Then
                aus = "800000"

            ElseIf BaudRateBox.Text = "1 MBaud" Then
                aus = "1000000"

            End If

            CANPort.BaudRate = aus
        End If

    End Sub

    ''' <summary>
    ''' Applies the chosen parity to CANPort only while ConnCAN is set; each label in InCANport has
    ''' a branch here.
    ''' </summary>
    Private Sub ParityBox_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ParityBox.SelectedIndexChanged


        If ConnCAN Then

            If ParityBox.Text = "None" Then
                CANPort.Parity = Parity.None

            ElseIf ParityBox.Text = "Odd" Then
                CANPort.Parity = Parity.Odd

            ElseIf ParityBox.Text = "Even" Then
                CANPort.Parity = Parity.Even

            ElseIf ParityBox.Text = "Mark" Then
                CANPort.Parity = Parity.Mark

            ElseIf ParityBox.Text = "Space" Then
                CANPort.Parity = Parity.Space
            End If

        End If

    End Sub

    ''' <summary>
    ''' Shows or hides the CAN log grid and sets the checkbox caption to match.
    ''' </summary>
    Private Sub GridVisible_CheckedChanged(sender As Object, e As EventArgs) Handles GridVisible.CheckedChanged
        If GridVisible.Checked Then
            GridVisible.Text = "Log visible"
            DataGridCAN.Visible = True
        ElseIf Not GridVisible.Checked Then
            GridVisible.Text = "Log not visible"
            DataGridCAN.Visible = False
        End If

    End Sub

#End Region


    ''' <summary>
    ''' Shows or hides the Modbus log grid and sets the checkbox caption to match.
    ''' </summary>
    Private Sub LogVisibleModbus_CheckedChanged(sender As Object, e As EventArgs) Handles LogVisibleModbus.CheckedChanged
        If LogVisibleModbus.Checked Then
            LogVisibleModbus.Text = "Log visible"
            DataGridModbus.Visible = True
        ElseIf Not LogVisibleModbus.Checked Then
            LogVisibleModbus.Text = "Log not visible"
            DataGridModbus.Visible = False
        End If

    End Sub


End Class
