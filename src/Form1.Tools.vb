' Event handlers for the tool menus and pages of Form1: comparing two configuration files
' parameter by parameter, saving communication logs, building Modbus request strings, switching
' the manual Modbus panel between read and write, polling the oscilloscope, and releasing ports
' when the form closes. The comparison fills the shared DataConfront table, with CompareCounter as
' its length, through LoadSettingsCompare. It then pairs entries by name, marks each pair equal or
' different, and reports the names that differ. The Modbus builders read the shared
' ParameterLibrary.CAN_OBJECTS list. The log and timer handlers depend on the ConnCAN and
' ConnModbus connection flags.
Imports System.IO
Imports System.IO.Ports
Imports System.Runtime.InteropServices
Imports System.Security.AccessControl
Imports System.Threading


Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    'Communication vars, addresses

    'Flag for enabling or disabling the sleep when there is an acknowledge about the writing operation

    'Debugging timer

    'Control pane request data

    'Comparison between configurations

    Private Sub ConfigurationComparisonToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ConfigurationComparisonToolStripMenuItem.Click
        ' Loads two configuration files one after the other, aligns their entries by parameter
        ' name, compares the values and shows either an "equal" message or the list of differing
        ' names. Cancelling or failing at either file dialog ends the comparison.
        Dim objfile1 As New OpenFileDialog        'dialog to open a file
        Dim objfile2 As New OpenFileDialog        'dialog to open a file
        Dim v1 As String
        Dim v2 As String
        Dim v3 As String
        Dim i As Integer
        Dim k As Integer
        Dim DataConfrontTemp(,) As String
        Dim ErrorMessageEx1 As String
        Const VER As Integer = 0
        Const dataelements As Integer = 2

        objfile1.InitialDirectory = System.Environment.CurrentDirectory     ' default file path
        objfile1.Filter = "BRAROTIA configuration file (*.tmc)|*.TMC"         ' default file type setting

        ' One column per name/value pair of a file: each table entry, two versions, four channels, END.
        ReDim DataConfront(dataelements, CAN_OBJECTS.Length + 7)
        MsgBox("Select the first file to compare.")
        Try
            If objfile1.ShowDialog(Me) = DialogResult.OK Then            'show the Open file dialog
                LoadSettingsCompare(objfile1.FileName, 0)
                WaitertimeD(3)
            Else
                MsgBox("Selection not valid.")
                Exit Sub
            End If
        Catch ex As Exception
            ErrorMessageEx1 = "Error: " & vbCrLf & ex.Message
            MsgBox(ErrorMessageEx1)
            Exit Sub
        End Try

        MsgBox("Select the second file to compare.")
        Try
            If objfile2.ShowDialog(Me) = DialogResult.OK Then            'show the Open file dialog
                LoadSettingsCompare(objfile2.FileName, 1)
                WaitertimeD(3)
            Else
                MsgBox("Selection not valid.")
                Exit Sub
            End If
        Catch ex As Exception
            ErrorMessageEx1 = "Error: " & vbCrLf & ex.Message
            MsgBox(ErrorMessageEx1)
            Exit Sub
        End Try

        'Cleaning empty data
        ReDim DataConfrontTemp(dataelements, CompareCounter)
        ' Pairs entries by name. For each entry of the first file, the entry of the second file
        ' with the same name is moved to the same column. If a name appears twice, the last match
        ' wins. An unmatched first-file entry leaves both cells of its column Nothing, so it is
        ' skipped below.
        For i = 0 To CompareCounter - 1
            v1 = Split(DataConfront(VER, i), "|")(0)         'Parameter name from the first configuration
            For k = 0 To CompareCounter - 1
                v2 = Split(DataConfront(VER + 1, k), "|")(0)          'Parameter name from the second configuration
                If v1 = v2 Then
                    DataConfrontTemp(VER, i) = DataConfront(VER, i)
                    DataConfrontTemp(VER + 1, i) = DataConfront(VER + 1, k)
                End If
            Next
        Next
        ' From here on, DataConfront has rows 0 and 1 holding "name|value" text and row 2 for the
        ' comparison result.
        DataConfront = DataConfrontTemp

        ' The loop stops at CompareCounter - 2, so the last filled column is never compared.
        For i = 0 To CompareCounter - 2
            If DataConfront(VER, i) Is Nothing = False Then
                Dim tempDataElementsConfig1() As String = Split(DataConfront(VER, i), "|")              'Splitting in two components
                Dim tempDataElementsConfig2() As String = Split(DataConfront(VER + 1, i), "|")          'Splitting in two components
                Dim v1b As String = LCase(Trim(tempDataElementsConfig1(0)))                             'Name of the first parameter in lowercase and without whitespaces
                Dim v2b As String = LCase(Trim(tempDataElementsConfig2(0)))                             'Name of the second parameter in lowercase and without whitespaces
                ' An empty or single-space value jumps to notevaluable. Row 2 stays Nothing for
                ' that column, so it is never listed as different.
                If (tempDataElementsConfig1(1) = "" Or tempDataElementsConfig1(1) = " ") = True Then GoTo notevaluable
                If (tempDataElementsConfig2(1) = "" Or tempDataElementsConfig2(1) = " ") = True Then GoTo notevaluable
                Dim DecimalSeparator As String = System.Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator
                Dim v1value As String = tempDataElementsConfig1(1)
                ' Both "." and "," are turned into the current culture's separator, so "1.5" and
                ' "1,5" both become "1,5" under a comma culture and count as equal. The comparison
                ' stays textual, so "1.50" and "1.5" differ.
                v1value = v1value.Replace(".", DecimalSeparator).Replace(",", DecimalSeparator)
                Dim v2value As String = tempDataElementsConfig2(1)
                v2value = v2value.Replace(".", DecimalSeparator).Replace(",", DecimalSeparator)
                Dim InputRegEditFlag As Boolean = False
                Dim tempDataElements() As String = Split(DataConfront(VER, i), " | ")                         'Splitting in the path of the TMC file
                ' CAN_OBJECTS is only indexed for the first 261 columns. Entries of Input register
                ' type are always marked equal.
                If i <= 260 Then
                    If CAN_OBJECTS(i).Register = "Input" Then
                        InputRegEditFlag = True
                    End If
                End If
                'Here I compare the parameters and I generate a fourth value to add in the array corresponding position, which will be the statement of the equality/difference of the parameters
                If InputRegEditFlag = True Then
                    ' DataConfront is a String array, so the Boolean is stored as "True" or
                    ' "False" and read back with CBool.
                    DataConfront(2, i) = True
                Else
                    If v1value <> v2value Then        'if the parameters are different
                        DataConfront(2, i) = False
                    ElseIf v1value = v2value Then        'if the parameters are equal
                        DataConfront(2, i) = True
                    End If
                End If
            End If
notevaluable:
        Next
        'Generate a message
        v3 = "Different parameters: " & vbCrLf & vbCrLf
        ' The table has three rows, so Length / 3 is the column count. For example, CompareCounter
        ' 10 gives 3 × 11 = 33 cells, so columns 0 to 10 are scanned.
        For k = 0 To (DataConfront.Length / 3) - 1
            If DataConfront(2, k) Is Nothing = False Then
                If CBool(DataConfront(2, k)) = False Then
                    Dim tempValores() As String = Split(DataConfront(VER, k), "|")
                    v3 = v3 & tempValores(0) & " - "
                End If
            End If
        Next
        ' An unchanged header means no column was marked False.
        If v3 = "Different parameters: " & vbCrLf & vbCrLf Then
            MsgBox("The configurations compared are equal!", MsgBoxStyle.Information, "")
        Else
            ' Drops the trailing " - " left after the last name before adding the full stop.
            v3 = Mid(v3, 1, v3.Length - 3)
            v3 = v3 & "."
            MsgBox(v3, MsgBoxStyle.Critical, "")
        End If
    End Sub

    Private Sub TabControl1_Click(sender As Object, e As EventArgs) Handles TabControl1.Click
        ' Any click on the tab control reruns the connection button's logic, passing no sender or
        ' event data.
        Connectionbutton_Click(Nothing, Nothing)
    End Sub

    Private Sub DisableSleepfor485_DoubleClick(sender As Object, e As EventArgs) Handles DisableSleepfor485.DoubleClick
        ' Double-clicking toggles Is485Abled. The WhiteSmoke background of the advanced coil page
        ' shows it is on, and transparent shows it is off.
        If Is485Abled = True Then
            Is485Abled = False
            AdvancedCoilDataPage.BackColor = Color.Transparent
        Else
            Is485Abled = True
            AdvancedCoilDataPage.BackColor = Color.WhiteSmoke
        End If
    End Sub

    ''' <summary>
    ''' Shared by two menu items. The sender's name decides whether a character log or a hex log is
    ''' written.
    ''' </summary>
    Private Sub CharFileToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CharFileToolStripMenuItem.Click, LogHexFileToolStripMenuItem.Click
        Dim FileTXT As String
        Dim FileToSave As New SaveFileDialog
        ' A log is only offered while a CAN or Modbus connection flag is set.
        If ConnCAN = True Or ConnModbus = True Then
            FileToSave.InitialDirectory = System.Environment.CurrentDirectory     ' default file path
            FileToSave.Filter = "Text file (*.txt)|*.TXT"          ' default file type setting
            If FileToSave.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                FileTXT = FileToSave.FileName()
                Dim fn As String
                fn = FileToSave.FileName
                Try
                    ' An existing file is removed first. Any error from the delete is ignored and
                    ' saving goes ahead.
                    System.IO.File.Delete(fn)         'if already exists, delete it
                Catch
                End Try

                Dim typelog As Integer = 0
                ' typelog 0 is passed for the character-file item and 1 for the hex-log item.
                If sender.name = "CharFileToolStripMenuItem" Then
                    typelog = 0
                Else
                    typelog = 1
                End If
                ' Starts the progress bar with a value of 5 and advances it twice before SaveLog
                ' runs.
                ProgressBarManage("start", 5, 1)
                ProgressBarManage("add", 1, 1)
                ProgressBarManage("add", 1, 1)
                SaveLog(FileToSave.FileName, typelog)
                MsgBox("Configuration saved!", MsgBoxStyle.Information, "")

            End If
        Else
            MsgBox("No communication already found. Connect and retry.", MsgBoxStyle.Information, "")
            Exit Sub
        End If
    End Sub

    Private Sub SendNewBaud_Click(sender As Object, e As EventArgs) Handles SendNewBaud.Click
        ' Depends on the control layout: the second child of the button's parent must be a
        ' ComboParameter, or the cast throws.
        Dim ValueToChange As String = CType(sender.parent.controls(1), ComboParameter).SendComboValue
        SendNewBaudrate(ValueToChange)
    End Sub

    Private Sub WriteReadMCheck_CheckedChanged(sender As Object, e As EventArgs) Handles WriteMCheck.CheckedChanged, ReadMCheck.CheckedChanged
        ' Handlers are detached so that unchecking the other box below does not re-enter this
        ' method.
        RemoveHandler WriteMCheck.CheckedChanged, AddressOf WriteReadMCheck_CheckedChanged
        RemoveHandler ReadMCheck.CheckedChanged, AddressOf WriteReadMCheck_CheckedChanged
        If sender.Checked = True Then
            ' Exactly one of the two boxes stays checked, and the function list is rebuilt from
            ' the sender's caption.
            FunctionBox.Items.Clear()
            If sender.name = "WriteMCheck" Then
                ReadMCheck.Checked = False
            ElseIf sender.name = "ReadMCheck" Then
                WriteMCheck.Checked = False
            End If
            If sender.text = "Read" Then
                DataBox.Enabled = False
                NbyteBox.Enabled = False
                ' Modbus read function codes: 01 read coils, 03 read holding registers, 04 read
                ' input registers. Data and byte count are not needed, so those boxes are
                ' disabled.
                FunctionBox.Items.Add("01")
                FunctionBox.Items.Add("03")
                FunctionBox.Items.Add("04")
            ElseIf sender.text = "Write" Then
                DataBox.Enabled = True
                NbyteBox.Enabled = True
                ' Modbus write function codes: 05 single coil, 06 single register, 0F multiple
                ' coils, 10 multiple registers.
                FunctionBox.Items.Add("05")
                FunctionBox.Items.Add("06")
                FunctionBox.Items.Add("0F")
                FunctionBox.Items.Add("10")
            End If
        ElseIf sender.Checked = False Then
            ' Unchecking the checked box forces it back on, so the panel is never left without a
            ' mode.
            sender.Checked = True
        End If
        AddHandler WriteMCheck.CheckedChanged, AddressOf WriteReadMCheck_CheckedChanged
        AddHandler ReadMCheck.CheckedChanged, AddressOf WriteReadMCheck_CheckedChanged
    End Sub

    ''' <summary>
    ''' Builds a Modbus request as a hex string, either from a library parameter (ConvertObjectM) or
    ''' from the manual fields (ConvertButtonM). Each result goes to its own output box.
    ''' </summary>
    Private Sub ConvertButtonM_Click(sender As Object, e As EventArgs) Handles ConvertButtonM.Click, ConvertObjectM.Click
        Dim Address As String
        Dim FunctionCode As String
        Dim RegisterIndex As String
        Dim Registers As String
        Dim DataHex As String
        Dim Value As String = ""
        Dim ObjectName As String = ""
        Dim Message As String = ""
        Address = AddressHex
        If sender.name = "ConvertObjectM" Then
            Value = ObjSender3Modbus.Text
            ObjectName = ObjSender1Modbus.Text
            For Each CanObject As Object In ParameterLibrary.CAN_OBJECTS
                Dim NameLower As String
                Dim ControlLower As String
                ' The typed name matches a parameter's name or its control name, ignoring case.
                NameLower = LCase(CanObject.name)
                ControlLower = LCase(CanObject.control)
                ObjectName = LCase(ObjectName)
                If NameLower = ObjectName Or ControlLower = ObjectName Then
                    If CanObject.register = "Hold" Then
                        If ObjSender2Modbus.SelectedItem = "Read" Then
                            FunctionCode = "03"
                        ElseIf ObjSender2Modbus.SelectedItem = "Write" Then
                            FunctionCode = "10"
                        End If
                    ElseIf CanObject.register = "Input" Then
                        ' Input registers always get 04, whether Read or Write is selected.
                        FunctionCode = "04"
                    ElseIf CanObject.register = "Coil" Then
                        If ObjSender2Modbus.SelectedItem = "Read" Then
                            FunctionCode = "01"
                        ElseIf ObjSender2Modbus.SelectedItem = "Write" Then
                            FunctionCode = "05"
                        End If
                    End If
                    ' Types above 3 take two registers, and a write adds byte count 04. Types up
                    ' to 3 take one register with byte count 02.
                    If CanObject.Type > 3 Then
                        If ObjSender2Modbus.SelectedItem = "Read" Then
                            Registers = "0002"
                        ElseIf ObjSender2Modbus.SelectedItem = "Write" Then
                            Registers = "000204"
                            DataHex = DataConvert.DecimalToHexMessage(Value, CanObject.type, True)
                        End If
                    ElseIf CanObject.Type <= 3 Then
                        If ObjSender2Modbus.SelectedItem = "Read" Then
                            Registers = "0001"
                        ElseIf ObjSender2Modbus.SelectedItem = "Write" Then
                            Registers = "000102"
                            DataHex = DataConvert.DecimalToHexMessage(Value, CanObject.type, True)
                            ' A one-register write keeps only the first four hex digits of the
                            ' converted value.
                            DataHex = Mid(DataHex, 1, 4)
                        End If
                    End If
                    ' The register index is the zero-based ModbusAddr. For example, ModbusAddr 101
                    ' gives 100, formatted as "0064". If AddressHex is "01" and a type 4 holding
                    ' register is read, the message is "010300640002".
                    RegisterIndex = String.Format("{0:X4}", CanObject.ModbusAddr - 1)
                    Message = Address & FunctionCode & RegisterIndex & Registers & DataHex
                    FinalMessageBox1.Text = Message
                    ' Only the first matching parameter is used. If none matches, FinalMessageBox1
                    ' keeps its old text.
                    Exit Sub
                End If
            Next
        ElseIf sender.name = "ConvertButtonM" Then
            Value = DataBox.Text
            Address = AddressBox.Text
            RegisterIndex = IndexBox.Text
            FunctionCode = FunctionBox.SelectedItem
            ' Register count and byte count are typed separately and joined as one field.
            Registers = NregisterBox.Text & NbyteBox.Text
            Dim DataType As Integer = 0
            ' The type codes 0 to 6 follow the list order from Sbyte to Float. An unknown
            ' selection falls back to 0.
            If TypeBox.SelectedItem = "Sbyte" Then
                DataType = 0
            ElseIf TypeBox.SelectedItem = "Byte" Then
                DataType = 1
            ElseIf TypeBox.SelectedItem = "Short" Then
                DataType = 2
            ElseIf TypeBox.SelectedItem = "Ushort" Then
                DataType = 3
            ElseIf TypeBox.SelectedItem = "Integer" Then
                DataType = 4
            ElseIf TypeBox.SelectedItem = "Uinteger" Then
                DataType = 5
            ElseIf TypeBox.SelectedItem = "Float" Then
                DataType = 6
            End If
            DataHex = DataConvert.DecimalToHexMessage(Value, DataType, False)
            ' A read message carries no data field.
            If ReadMCheck.Checked Then
                Message = Address & FunctionCode & RegisterIndex & Registers
            ElseIf WriteMCheck.Checked Then
                Message = Address & FunctionCode & RegisterIndex & Registers & DataHex
            End If
            FinalMessageBox2.Text = Message
        End If
    End Sub

    Private Sub OscilloRequest_Tick(sender As Object, e As EventArgs) Handles OscilloRequest.Tick
        ' The timer is stopped while one request cycle runs and restarted at the end, so ticks
        ' never overlap. If OscilloTicking is False, it stays stopped.
        OscilloRequest.Stop()
        If Oscilloscope.OscilloTicking = True Then
            If ControlPaneSending = False Then
                My.Forms.Oscilloscope.Plotgraph()
                If ConnCAN = True Then
                    ' Over CAN, the elapsed time is only updated when channel selector 0 is
                    ' active. Over Modbus, it is updated on every tick.
                    If Oscilloscope.selectorCH = 0 Then
                        TIME1 = DateTime.UtcNow
                        TIME3 = TIME1 - TIME2
                        ' The elapsed seconds since TIME2 are built from the minute, second and
                        ' millisecond components. For example, 1 min 2 s 500 ms gives 60 + 2 + 0.5
                        ' = 62.5.
                        If TIME3.Minutes <> 0 Then
                            TIME0 = TIME3.Minutes * 60 + (TIME3.Seconds + TIME3.Milliseconds / 1000)
                        Else
                            TIME0 = TIME3.Seconds + TIME3.Milliseconds / 1000
                        End If
                    End If
                ElseIf ConnModbus = True Then
                    TIME1 = DateTime.UtcNow
                    TIME3 = TIME1 - TIME2
                    If TIME3.Minutes <> 0 Then
                        TIME0 = TIME3.Minutes * 60 + (TIME3.Seconds + TIME3.Milliseconds / 1000)
                    Else
                        TIME0 = TIME3.Seconds + TIME3.Milliseconds / 1000
                    End If
                End If
            End If
            ' Cleared on every cycle, so a control-pane send skips plotting for only one tick.
            ControlPaneSending = False
            ' The next oscilloscope data request is sent before the timer is restarted.
            My.Forms.Oscilloscope.OscilloscopeRequestData()
            OscilloRequest.Start()
        End If
    End Sub

    Private Sub Form1_FormClosed(sender As Object, e As FormClosedEventArgs)
        ' Only the port of the active connection is closed, followed by a 200 ms pause.
        If ConnCAN = True Then
            CANPort.Close()
            Thread.Sleep(200)
        ElseIf ConnModbus = True Then
            ModbusPort.Close()
            Thread.Sleep(200)
        End If
        ' After closing the port, the process named PrileNo is killed only if exactly one
        ' such process exists.
        If Process.GetProcessesByName("PrileNo").Count = 1 Then
            Process.GetProcessesByName("PrileNo")(0).Kill()
        End If
    End Sub

    'Form Ueberschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Components are released only on an explicit dispose. The base Dispose in Finally
            ' runs even if that throws.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
