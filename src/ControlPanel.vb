''' <summary>
''' Drives a motor control panel. It reads eleven drive objects, writes start and stop control
''' words, switches the mode of operation and sends typed setpoints, all through
''' DataManagement.OneObjSender. When Form1.OscilloOn is set, every action that talks to the drive
''' first stops Form1.OscilloRequest and restarts it afterwards, so the oscilloscope timer is paused
''' while the panel sends. The panel shares state through Form1 flags: PanelReading,
''' ControlPaneSending and ReadCtrlpanelN are set before a read or write and cleared after it. The
''' mode buttons and SetControlPanelModes both route through CheckSetpoint_Changed, which leaves at
''' most one mode button highlighted.
''' </summary>
Public Class ControlPanel

    ''' <summary>
    ''' Runs a full read as soon as the form loads. The refresh handler ignores its sender and args,
    ''' so Nothing is passed for both.
    ''' </summary>
    Private Sub ControlPanel_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Refreshfeedback_Click(Nothing, Nothing)

    End Sub


    ''' <summary>
    ''' Reads the eleven objects one after another, each followed by Form1.WaitertimeC(2). CAN is
    ''' tested first, so when ConnCAN and ConnModbus are both set only the CAN branch runs. When
    ''' neither is set, nothing is read, but the flags are still set and cleared and the
    ''' oscilloscope is restarted.
    ''' </summary>
    Private Sub Refreshfeedback_Click(sender As Object, e As EventArgs) Handles Refreshfeedback.Click
        If Form1.OscilloOn Then Form1.OscilloRequest.Stop()
        ' PanelReading and ControlPaneSending stay True for the whole read sequence. They are
        ' cleared only after the last request, and ReadCtrlpanelN is zeroed both before and after.
        Form1.PanelReading = True
        Form1.ControlPaneSending = True
        Form1.ReadCtrlpanelN = 0
        If Form1.ConnCAN Then

            DataManagement.OneObjSender("Velocity actual value", "read", Nothing, False)
            Form1.WaitertimeC(2)
            DataManagement.OneObjSender("Position actual value", "read", Nothing, False)
            Form1.WaitertimeC(2)
            DataManagement.OneObjSender("Torque actual value", "read", Nothing, False)
            Form1.WaitertimeC(2)
            DataManagement.OneObjSender("DC link circuit voltage", "read", Nothing, False)
            Form1.WaitertimeC(2)
            DataManagement.OneObjSender("Rms Current", "read", Nothing, False)
            Form1.WaitertimeC(2)
            DataManagement.OneObjSender("Control word", "read", Nothing, False)
            Form1.WaitertimeC(2)
            DataManagement.OneObjSender("Modes of operation", "read", Nothing, False)
            Form1.WaitertimeC(2)
            DataManagement.OneObjSender("Target velocity", "read", Nothing, False)
            Form1.WaitertimeC(2)
            DataManagement.OneObjSender("Target position", "read", Nothing, False)
            Form1.WaitertimeC(2)
            DataManagement.OneObjSender("Target torque", "read", Nothing, False)
            Form1.WaitertimeC(2)
            DataManagement.OneObjSender("V ref setpoint", "read", Nothing, False)
            Form1.WaitertimeC(2)
        ElseIf Form1.ConnModbus Then
            DataManagement.OneObjSender("Velocity actual value", "read", Nothing, False)
            Threading.Thread.Sleep(30)
            Form1.WaitertimeC(2)
            DataManagement.OneObjSender("Position actual value", "read", Nothing, False)
            Threading.Thread.Sleep(30)
            Form1.WaitertimeC(2)
            DataManagement.OneObjSender("Torque actual value", "read", Nothing, False)
            Threading.Thread.Sleep(30)
            Form1.WaitertimeC(2)
            DataManagement.OneObjSender("DC link circuit voltage", "read", Nothing, False)
            Threading.Thread.Sleep(30)
            Form1.WaitertimeC(2)
            DataManagement.OneObjSender("Rms Current", "read", Nothing, False)
            Threading.Thread.Sleep(30)
            Form1.WaitertimeC(2)
            DataManagement.OneObjSender("Control word", "read", Nothing, False)
            Threading.Thread.Sleep(30)
            Form1.WaitertimeC(2)
            DataManagement.OneObjSender("Modes of operation", "read", Nothing, False)
            Threading.Thread.Sleep(30)
            Form1.WaitertimeC(2)
            DataManagement.OneObjSender("Target velocity", "read", Nothing, False)
            Threading.Thread.Sleep(30)
            Form1.WaitertimeC(2)
            DataManagement.OneObjSender("Target position", "read", Nothing, False)
            Threading.Thread.Sleep(30)
            Form1.WaitertimeC(2)
            DataManagement.OneObjSender("Target torque", "read", Nothing, False)
            Threading.Thread.Sleep(30)
            Form1.WaitertimeC(2)
            DataManagement.OneObjSender("V ref setpoint", "read", Nothing, False)
            Threading.Thread.Sleep(30)
            Form1.WaitertimeC(2)
        End If
        If Form1.OscilloOn Then Form1.OscilloRequest.Start()
        ' Resets the panel to idle even when no bus was connected, after the oscilloscope timer
        ' has been restarted.
        Form1.PanelReading = False
        Form1.ReadCtrlpanelN = 0
        Form1.ControlPaneSending = False
    End Sub

    ''' <summary>
    ''' Writes control word 15, then mirrors the same value into Controlword_copy and entry 45 of
    ''' Form1.TextboxParametersPanes. The display therefore shows the sent value without reading it
    ''' back.
    ''' </summary>
    Private Sub StartCommand_Click(sender As Object, e As EventArgs) Handles StartCommand.Click
        If Form1.OscilloOn Then Form1.OscilloRequest.Stop()
        DataManagement.OneObjSender("Control word", "write", "15", False)
        Form1.WaitertimeC(1)

        Controlword_copy.Text = "15"
        Form1.TextboxParametersPanes(45).Value(15)
        If Form1.OscilloOn Then Form1.OscilloRequest.Start()
    End Sub


    ''' <summary>
    ''' Follows the same sequence as StartCommand_Click but with control word 6. If either value
    ''' changes, keep the written string and both mirrors in step.
    ''' </summary>
    Private Sub StopCommand_Click(sender As Object, e As EventArgs) Handles StopCommand.Click
        If Form1.OscilloOn Then Form1.OscilloRequest.Stop()
        DataManagement.OneObjSender("Control word", "write", "6", False)
        Form1.WaitertimeC(1)
        Controlword_copy.Text = "6"
        Form1.TextboxParametersPanes(45).Value(6)
        If Form1.OscilloOn Then Form1.OscilloRequest.Start()
    End Sub
    ''' <summary>
    ''' Highlights the button for a mode code without writing to the drive, using the codes the mode
    ''' buttons send: -4, -8, -9, 1, 4, 3 and -1. Because value is a String compared with numbers,
    ''' VB converts it to Double, so "3" and "3.0" both light SPEEDSET. A code outside the list
    ''' changes no colours, and a non-numeric string makes the conversion throw.
    ''' </summary>
    Sub SetControlPanelModes(value As String)
        If value = -4 Then
            CheckSetpoint_Changed(INCRMNTSET)
        ElseIf value = -8 Then
            CheckSetpoint_Changed(HALLSET)
        ElseIf value = -9 Then
            CheckSetpoint_Changed(ABSOLUTESET)
        ElseIf value = 1 Then
            CheckSetpoint_Changed(POSITIONSET)
        ElseIf value = 4 Then
            CheckSetpoint_Changed(TORQUESET)
        ElseIf value = 3 Then
            CheckSetpoint_Changed(SPEEDSET)
        ElseIf value = -1 Then
            CheckSetpoint_Changed(OPENLOOPSET)
        End If
    End Sub

    ''' <summary>
    ''' The Select gives only the button whose Name equals the sender's its mode colour. The If
    ''' blocks below then reset every button with a different name to ControlLight. For example, a
    ''' SPEEDSET sender turns lime and the other six turn ControlLight. HALLSET, INCRMNTSET and
    ''' ABSOLUTESET share yellow. sender is late-bound, so it needs a Name property.
    ''' </summary>
    Private Sub CheckSetpoint_Changed(sender As Object)
        Select Case sender.name
            Case SPEEDSET.Name
                SPEEDSET.BackColor = Color.Lime
            Case POSITIONSET.Name
                POSITIONSET.BackColor = Color.Red
            Case TORQUESET.Name
                TORQUESET.BackColor = Color.DodgerBlue
            Case OPENLOOPSET.Name
                OPENLOOPSET.BackColor = Color.DarkOrange
            Case HALLSET.Name
                HALLSET.BackColor = Color.Yellow
            Case INCRMNTSET.Name
                INCRMNTSET.BackColor = Color.Yellow
            Case ABSOLUTESET.Name
                ABSOLUTESET.BackColor = Color.Yellow
        End Select


        ' Runs after the Select so the chosen button keeps its new colour. Matching is done by
        ' Name, not by reference.
        If SPEEDSET.Name <> sender.name Then
            SPEEDSET.BackColor = System.Drawing.SystemColors.ControlLight

        End If
        If POSITIONSET.Name <> sender.name Then
            POSITIONSET.BackColor = System.Drawing.SystemColors.ControlLight

        End If

        If TORQUESET.Name <> sender.name Then
            TORQUESET.BackColor = System.Drawing.SystemColors.ControlLight

        End If
        If OPENLOOPSET.Name <> sender.name Then
            OPENLOOPSET.BackColor = System.Drawing.SystemColors.ControlLight
        End If
        If HALLSET.Name <> sender.name Then
            HALLSET.BackColor = System.Drawing.SystemColors.ControlLight
        End If
        If INCRMNTSET.Name <> sender.name Then
            INCRMNTSET.BackColor = System.Drawing.SystemColors.ControlLight
        End If

        If ABSOLUTESET.Name <> sender.name Then
            ABSOLUTESET.BackColor = System.Drawing.SystemColors.ControlLight
        End If

    End Sub


    ''' <summary>
    ''' Highlights the button before writing, so it shows speed mode whatever the write's outcome.
    ''' Code 3 matches the code SetControlPanelModes maps to SPEEDSET. Mode writes pass True as the
    ''' last argument, whereas setpoint and control word writes pass False.
    ''' </summary>
    Private Sub SPEEDSET_Click(sender As Object, e As EventArgs) Handles SPEEDSET.Click
        If Form1.OscilloOn Then Form1.OscilloRequest.Stop()

        CheckSetpoint_Changed(sender)
        DataManagement.OneObjSender("Modes of operation", "write", "3", True)
        Form1.WaitertimeC(1)
        If Form1.OscilloOn Then Form1.OscilloRequest.Start()
    End Sub

    ''' <summary>
    ''' Writes code 1, which SetControlPanelModes maps back to POSITIONSET.
    ''' </summary>
    Private Sub POSITIONSET_Click(sender As Object, e As EventArgs) Handles POSITIONSET.Click
        If Form1.OscilloOn Then Form1.OscilloRequest.Stop()

        CheckSetpoint_Changed(sender)


        DataManagement.OneObjSender("Modes of operation", "write", "1", True)
        Form1.WaitertimeC(1)
        If Form1.OscilloOn Then Form1.OscilloRequest.Start()
    End Sub

    ''' <summary>
    ''' Writes code 4, which SetControlPanelModes maps back to TORQUESET.
    ''' </summary>
    Private Sub TORQUESET_Click(sender As Object, e As EventArgs) Handles TORQUESET.Click
        If Form1.OscilloOn Then Form1.OscilloRequest.Stop()

        CheckSetpoint_Changed(sender)
        DataManagement.OneObjSender("Modes of operation", "write", "4", True)
        Form1.WaitertimeC(1)
        If Form1.OscilloOn Then Form1.OscilloRequest.Start()
    End Sub

    ''' <summary>
    ''' Writes code -1, which SetControlPanelModes maps back to OPENLOOPSET.
    ''' </summary>
    Private Sub OPENLOOPSET_Click(sender As Object, e As EventArgs) Handles OPENLOOPSET.Click
        If Form1.OscilloOn Then Form1.OscilloRequest.Stop()

        CheckSetpoint_Changed(sender)
        DataManagement.OneObjSender("Modes of operation", "write", "-1", True)
        Form1.WaitertimeC(1)
        If Form1.OscilloOn Then Form1.OscilloRequest.Start()
    End Sub

    ''' <summary>
    ''' Writes code -8, which SetControlPanelModes maps back to HALLSET.
    ''' </summary>
    Private Sub HALLSET_Click(sender As Object, e As EventArgs) Handles HALLSET.Click
        If Form1.OscilloOn Then Form1.OscilloRequest.Stop()

        CheckSetpoint_Changed(sender)
        DataManagement.OneObjSender("Modes of operation", "write", "-8", True)
        Form1.WaitertimeC(1)
        If Form1.OscilloOn Then Form1.OscilloRequest.Start()
    End Sub
    ''' <summary>
    ''' Writes code -4, which SetControlPanelModes maps back to INCRMNTSET.
    ''' </summary>
    Private Sub INCRMNTSET_Click(sender As Object, e As EventArgs) Handles INCRMNTSET.Click
        If Form1.OscilloOn Then Form1.OscilloRequest.Stop()

        CheckSetpoint_Changed(sender)
        DataManagement.OneObjSender("Modes of operation", "write", "-4", True)
        Form1.WaitertimeC(1)
        If Form1.OscilloOn Then Form1.OscilloRequest.Start()
    End Sub
    ''' <summary>
    ''' Writes code -9, which SetControlPanelModes maps back to ABSOLUTESET. A new mode needs a
    ''' button here and a matching branch there.
    ''' </summary>
    Private Sub ABSOLUTESET_Click(sender As Object, e As EventArgs) Handles ABSOLUTESET.Click
        If Form1.OscilloOn Then Form1.OscilloRequest.Stop()

        CheckSetpoint_Changed(sender)
        DataManagement.OneObjSender("Modes of operation", "write", "-9", True)
        Form1.WaitertimeC(1)
        If Form1.OscilloOn Then Form1.OscilloRequest.Start()
    End Sub
    ''' <summary>
    ''' Acts only on Enter; other keys reach the box unchanged. The typed text goes through
    ''' Form1.TextController1, and its result is written to Target velocity. ControlPaneSending is
    ''' True across the write, and the box shows Chartreuse until WaitertimeC returns, then White.
    ''' </summary>
    Private Sub TargetSpeed_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TargetSpeed.KeyPress
        If e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Return) Then
            If Form1.OscilloOn Then Form1.OscilloRequest.Stop()

            Dim USpeedmut As String = ""
            Form1.ControlPaneSending = True
            TargetSpeed.BackColor = Color.Chartreuse
            USpeedmut = Form1.TextController1(TargetSpeed.Text)
            DataManagement.OneObjSender("Target velocity", "write", USpeedmut, False)
            Form1.WaitertimeC(1)
            TargetSpeed.BackColor = Color.White
            Form1.ControlPaneSending = False
            If Form1.OscilloOn Then Form1.OscilloRequest.Start()
        End If
    End Sub
    ''' <summary>
    ''' Uses the same Enter-only flow as TargetSpeed_KeyPress, writing the converted text to Target
    ''' position.
    ''' </summary>
    Private Sub TargetPosition_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TargetPosition.KeyPress
        If e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Return) Then
            If Form1.OscilloOn Then Form1.OscilloRequest.Stop()

            Dim UPositionmut As String = ""
            Form1.ControlPaneSending = True
            TargetPosition.BackColor = Color.Chartreuse
            UPositionmut = Form1.TextController1(TargetPosition.Text)
            DataManagement.OneObjSender("Target position", "write", UPositionmut, False)
            Form1.WaitertimeC(1)
            TargetPosition.BackColor = Color.White
            Form1.ControlPaneSending = False
            If Form1.OscilloOn Then Form1.OscilloRequest.Start()
        End If
    End Sub

    ''' <summary>
    ''' Uses the same Enter-only flow as TargetSpeed_KeyPress, writing the converted text to Target
    ''' torque.
    ''' </summary>
    Private Sub TargetTorque_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TargetTorque.KeyPress
        If e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Return) Then
            If Form1.OscilloOn Then Form1.OscilloRequest.Stop()

            Dim UTorquemut As String = ""
            Form1.ControlPaneSending = True
            TargetTorque.BackColor = Color.Chartreuse
            UTorquemut = Form1.TextController1(TargetTorque.Text)
            DataManagement.OneObjSender("Target torque", "write", UTorquemut, False)
            Form1.WaitertimeC(1)
            TargetTorque.BackColor = Color.White
            Form1.ControlPaneSending = False
            If Form1.OscilloOn Then Form1.OscilloRequest.Start()
        End If
    End Sub
    ''' <summary>
    ''' Uses the same Enter-only flow, writing the converted text to V ref setpoint. This is the
    ''' object that Refreshfeedback_Click reads last.
    ''' </summary>
    Private Sub TargetVoltage_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TargetVoltage.KeyPress
        If e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Return) Then
            If Form1.OscilloOn Then Form1.OscilloRequest.Stop()

            Dim VoltageSetpointMut As String = ""
            Form1.ControlPaneSending = True
            TargetVoltage.BackColor = Color.Chartreuse
            VoltageSetpointMut = Form1.TextController1(TargetVoltage.Text)
            DataManagement.OneObjSender("V ref setpoint", "write", VoltageSetpointMut, False)
            Form1.WaitertimeC(1)
            TargetVoltage.BackColor = Color.White
            Form1.ControlPaneSending = False
            If Form1.OscilloOn Then Form1.OscilloRequest.Start()
        End If
    End Sub


End Class
