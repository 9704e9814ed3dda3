' Converts the channel selectors' signal labels to numeric codes and back, and stores and shares
' the vertical limits of the four channels. The label lookup is one two-way function whose two
' tables must stay mirror images. Limits typed into the max and min boxes are stored in the form's
' memaxy and meminy fields. The bind buttons copy one channel's stored limits into another
' channel's boxes. Both paths turn AutoUpdateON off, and BindColors clears the gold marker a bind
' click leaves behind.
Imports System.Math
Imports ScottPlot
Imports System.Drawing.Drawing2D

Partial Public Class Oscilloscope
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Two-way lookup between a signal label and its code. With "read" it returns the code for
    ''' text; with "write" it returns the label for value. The return type is String, so the Integer
    ''' code comes back as text: "Speed actual value" gives "54". Codes 15 to 46 and 57 have no
    ''' label in either direction. Any other Selection reaches the end with no Return and yields
    ''' Nothing.
    ''' </summary>
    Public Function SetOscilloscopeValue(ByVal Selection As String, Optional ByVal text As String = "", Optional ByVal value As Integer = 0) As String
        If Selection = "read" Then
            ' num starts at 0, so a label that matches no Case returns "0", a code the write
            ' branch maps to an empty string.
            Dim num As Integer
            ' Labels must match the selector text in spelling and punctuation, such as the period
            ' in "Cust.". A new label has to be added here and in the write table with the same
            ' code.
            Select Case text
                Case ("Current(U/DC)")
                    num = 1
                Case ("Current(V)")
                    num = 2
                Case ("Current(W)")
                    num = 3
                Case ("Voltage(Ah)")
                    num = 4
                Case ("Voltage(Bh)")
                    num = 5
                Case ("Current ID")
                    num = 6
                Case ("Current IQ")
                    num = 7
                Case ("Internal increment per second")
                    num = 8
                Case ("Internal increment to speedunit")
                    num = 9
                Case ("Electrical angle")
                    num = 10
                Case ("Internal velocity demand")
                    num = 11
                Case ("Flt D")
                    num = 12
                Case ("Flt Q")
                    num = 13
                Case ("Internal electrical angle")
                    num = 14
                Case ("Voltage(U)")
                    num = 47
                Case ("Voltage(V)")
                    num = 48
                Case ("Voltage(W)")
                    num = 49
                Case ("Internal Id Setpoint")
                    num = 50
                Case ("Internal Iq Setpoint")
                    num = 51
                Case ("Cust. position actual value")
                    num = 52
                Case ("Cust. velocity actual value")
                    num = 53
                Case ("Speed actual value")
                    num = 54
                Case ("Position actual value")
                    num = 55
                Case ("Speed set point")
                    num = 56
                Case ("Position internal value")
                    num = 58
                Case ("Position set point")
                    num = 59
                Case ("InternalUserPositionToIncr")
                    num = 60
                Case ("InternalIncrToPositionUnit")
                    num = 61
                Case ("Iq mean")
                    num = 62
                Case ("Iq mean exp")
                    num = 63
                Case ("Digital input register")
                    num = 64
                Case ("Temperature HS")
                    num = 65
                Case ("Temperature AMB")
                    num = 66
                Case ("Torque actual value NM")
                    num = 67
                Case ("Internal position increments")
                    num = 68
                Case ("Torque shaft value")
                    num = 69
                Case ("Power supply voltage")
                    num = 70
                Case ("Status Word")
                    num = 71
                Case ("Controlword")
                    num = 72
                Case ("I2T accumulator")
                    num = 73
                Case ("Iq rms")
                    num = 74
                Case ("Linear force")
                    num = 75
                Case ("Hall states")
                    num = 76
                Case ("Torque actual value")
                    num = 77
                Case ("Torque demand")
                    num = 78
                Case ("Target torque")
                    num = 79
                Case ("External speed")
                    num = 80
                Case ("Torque limit")
                    num = 81
            End Select

            Return num

        ElseIf Selection = "write" Then

            ' Str starts empty, so a code without a label, such as 0 or 57, comes back as an empty
            ' string.
            Dim Str As String = ""
            ' Mirrors the read table, so a round trip gives the label back: "Torque limit" reads
            ' as "81", and 81 writes as "Torque limit".
            Select Case value
                Case 1
                    Str = "Current(U/DC)"
                Case 2
                    Str = "Current(V)"
                Case 3
                    Str = "Current(W)"
                Case 4
                    Str = "Voltage(Ah)"
                Case 5
                    Str = "Voltage(Bh)"
                Case 6
                    Str = "Current ID"
                Case 7
                    Str = "Current IQ"
                Case 8
                    Str = "Internal increment per second"
                Case 9
                    Str = "Internal increment to speedunit"
                Case 10
                    Str = "Electrical angle"
                Case 11
                    Str = "Internal velocity demand"
                Case 12
                    Str = "Flt D"
                Case 13
                    Str = "Flt Q"
                Case 14
                    Str = "Internal electrical angle"
                Case 47
                    Str = "Voltage(U)"
                Case 48
                    Str = "Voltage(V)"
                Case 49
                    Str = "Voltage(W)"
                Case 50
                    Str = "Internal Id Setpoint"
                Case 51
                    Str = "Internal Iq Setpoint"
                Case 52
                    Str = "Cust. position actual value"
                Case 53
                    Str = "Cust. velocity actual value"
                Case 54
                    Str = "Speed actual value"
                Case 55
                    Str = "Position actual value"
                Case 56
                    Str = "Speed set point"
                Case 58
                    Str = "Position internal value"
                Case 59
                    Str = "Position set point"
                Case 60
                    Str = "InternalUserPositionToIncr"
                Case 61
                    Str = "InternalIncrToPositionUnit"
                Case 62
                    Str = "Iq mean"
                Case 63
                    Str = "Iq mean exp"
                Case 64
                    Str = "Digital input register"
                Case 65
                    Str = "Temperature HS"
                Case 66
                    Str = "Temperature AMB"
                Case 67
                    Str = "Torque actual value NM"
                Case 68
                    Str = "Internal position increments"
                Case 69
                    Str = "Torque shaft value"
                Case 70
                    Str = "Power supply voltage"
                Case 71
                    Str = "Status Word"
                Case 72
                    Str = "Controlword"
                Case 73
                    Str = "I2T accumulator"
                Case 74
                    Str = "Iq rms"
                Case 75
                    Str = "Linear force"
                Case 76
                    Str = "Hall states"
                Case 77
                    Str = "Torque actual value"
                Case 78
                    Str = "Torque demand"
                Case 79
                    Str = "Target torque"
                Case 80
                    Str = "External speed"
                Case 81
                    Str = "Torque limit"
            End Select
            Return Str
        End If
    End Function


    ''' <summary>
    ''' Nothing is stored while typing; a limit is taken only when Enter is pressed in that box.
    ''' </summary>
    Private Sub Chmaxmin_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Chmax1.KeyPress, Chmax2.KeyPress,
        Chmax3.KeyPress, Chmax4.KeyPress, Chmin1.KeyPress, Chmin2.KeyPress, Chmin3.KeyPress, Chmin4.KeyPress

        ' Only Enter stores a limit. sender is declared Object, so name and text below are looked
        ' up at run time.
        If e.KeyChar = ChrW(Keys.Return) Then
            ' The control's name decides which of the eight fields, memaxy1 to memaxy4 or meminy1
            ' to meminy4, receives what Form1.TextController1 returns for the box's text.
            If sender.name = "Chmax1" Then
                memaxy1 = Form1.TextController1(sender.text)
            ElseIf sender.name = "Chmax2" Then
                memaxy2 = Form1.TextController1(sender.text)
            ElseIf sender.name = "Chmax3" Then
                memaxy3 = Form1.TextController1(sender.text)
            ElseIf sender.name = "Chmax4" Then
                memaxy4 = Form1.TextController1(sender.text)
            ElseIf sender.name = "Chmin1" Then
                meminy1 = Form1.TextController1(sender.text)
            ElseIf sender.name = "Chmin2" Then
                meminy2 = Form1.TextController1(sender.text)
            ElseIf sender.name = "Chmin3" Then
                meminy3 = Form1.TextController1(sender.text)
            ElseIf sender.name = "Chmin4" Then
                meminy4 = Form1.TextController1(sender.text)
            End If
            ' A typed limit turns AutoUpdateON off, as a bind click does.
            AutoUpdateON = False
            ' The plot is redrawn here only while the StartOsc caption reads "Start". With any
            ' other caption the new limit is only stored. The redraw sets the axis limits, then
            ' prints the next signal, then renders DataPlot1.
            If StartOsc.Text = "Start" Then
                SetLimitsAxis()
                PrintNextSignal()
                DataPlot1.Render(False, False)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Copies one channel's stored limits into another channel's boxes. A button name is "bind",
    ''' then the source digit, then the target digit: bind31 writes memaxy3 and meminy3 into Chmax1
    ''' and Chmin1. Only the twelve pairs of distinct channels are wired, so no channel binds to
    ''' itself.
    ''' </summary>
    Private Sub bindingChannel_Click(sender As Object, e As System.EventArgs) Handles bind14.Click, bind13.Click, bind12.Click, bind21.Click, bind23.Click, bind24.Click,
        bind31.Click, bind32.Click, bind34.Click, bind41.Click, bind42.Click, bind43.Click

        ' Both start at 0, so a fifth character other than 1 to 4 would fill the target boxes with
        ' 0.
        Dim maxy As Double = 0
        Dim miny As Double = 0

        Dim suffixes(2) As String

        ' Mid is 1-based: for "bind24", position 5 gives "2" as the source and position 6 gives
        ' "4" as the target.
        suffixes(0) = Mid(sender.name, 5, 1)
        suffixes(1) = Mid(sender.name, 6, 1)

        ' Each one-character string is compared with an Integer, so the match relies on VB
        ' converting "2" to a number; no explicit parse is done.
        If suffixes(0) = 1 Then
            maxy = memaxy1
            miny = meminy1
        ElseIf suffixes(0) = 2 Then
            maxy = memaxy2
            miny = meminy2
        ElseIf suffixes(0) = 3 Then
            maxy = memaxy3
            miny = meminy3
        ElseIf suffixes(0) = 4 Then
            maxy = memaxy4
            miny = meminy4
        End If

        ' Only the Text of the target boxes is set, with the Double turned into text. This method
        ' does not write the target's memaxy and meminy fields.
        If suffixes(1) = 1 Then
            Chmax1.Text = maxy
            Chmin1.Text = miny
        ElseIf suffixes(1) = 2 Then
            Chmax2.Text = maxy
            Chmin2.Text = miny
        ElseIf suffixes(1) = 3 Then
            Chmax3.Text = maxy
            Chmin3.Text = miny
        ElseIf suffixes(1) = 4 Then
            Chmax4.Text = maxy
            Chmin4.Text = miny
        End If


        ' Gold marks the binding that was applied; BindColors resets all twelve buttons.
        sender.backcolor = Color.Gold
        ' As with typed limits, AutoUpdateON goes off, but unlike the Enter handler this method
        ' does no redraw.
        AutoUpdateON = False
    End Sub

    ''' <summary>
    ''' Resets every bind button to SystemColors.ButtonHighlight, clearing the gold set by
    ''' bindingChannel_Click. It must name the same twelve buttons as that handler's Handles list.
    ''' </summary>
    Public Sub BindColors()
        bind12.BackColor = System.Drawing.SystemColors.ButtonHighlight
        bind13.BackColor = System.Drawing.SystemColors.ButtonHighlight
        bind14.BackColor = System.Drawing.SystemColors.ButtonHighlight
        bind21.BackColor = System.Drawing.SystemColors.ButtonHighlight
        bind23.BackColor = System.Drawing.SystemColors.ButtonHighlight
        bind24.BackColor = System.Drawing.SystemColors.ButtonHighlight
        bind31.BackColor = System.Drawing.SystemColors.ButtonHighlight
        bind32.BackColor = System.Drawing.SystemColors.ButtonHighlight
        bind34.BackColor = System.Drawing.SystemColors.ButtonHighlight
        bind41.BackColor = System.Drawing.SystemColors.ButtonHighlight
        bind42.BackColor = System.Drawing.SystemColors.ButtonHighlight
        bind43.BackColor = System.Drawing.SystemColors.ButtonHighlight
    End Sub

    ''' <summary>
    ''' After this form closes, Form1.OscilloOn is set to False on the main form's default instance.
    ''' </summary>
    Private Sub Oscilloscope_Closed(sender As Object, e As EventArgs) Handles MyBase.Closed
        Form1.OscilloOn = False
    End Sub

End Class
