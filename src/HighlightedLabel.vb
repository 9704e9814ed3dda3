''' <summary>
''' Draws a frame of four line controls around a label, black when the label reads "OK!" and red
''' otherwise, and widens the frame to fit the label. Loading and every text change run the
''' colouring handler, which then resizes the frame through AreaLimitFormat, and TextIn sets the
''' text and resizes again.
''' </summary>
Public Class HighlightedLabel
    Private Sub HighlightedLabel_Load(sender As Object, e As EventArgs) Handles Me.Load

        ' Applies colour and size to the text the label already has at load.
        Call Label_TextChanged(sender, e)

    End Sub

    Private Sub Label_TextChanged(sender As Object, e As EventArgs) Handles Label.TextChanged

        If Label.Size.Width < 45 Then

            Dim lblWidth As Integer = Label.Size.Width

        Else

            Dim lblWidth As Integer = Label.Size.Width + 10

        End If

        ' The match is exact and case-sensitive, so any other text gives red.
        If Label.Text = "OK!" Then

            HBLine.BackColor = Color.Black
            HTLine.BackColor = Color.Black
            VRLine.BackColor = Color.Black
            VFixedLine.BackColor = Color.Black

        Else

            HBLine.BackColor = Color.Red
            HTLine.BackColor = Color.Red
            VRLine.BackColor = Color.Red
            VFixedLine.BackColor = Color.Red

        End If

        Call Application.DoEvents
        Call AreaLimitFormat

    End Sub

    Public Sub AreaLimitFormat()

        Dim hlWidth As Integer = 0
        Dim hlRightPosition As Integer = 0

        ' For example, a 40-pixel label gives a 45-pixel frame, and a 60-pixel label gives a
        ' 70-pixel frame.
        If Label.Size.Width < 45 Then

            hlWidth = Label.Size.Width + 5

        Else

            hlWidth = Label.Size.Width + 10

        End If

        HBLine.Size = New Point(hlWidth, 1)
        HTLine.Size = New Point(hlWidth, 1)

        hlRightPosition = HTLine.Location.X + HTLine.Width

        ' Puts the right vertical line at the top line's right end, level with its top.
        VRLine.Location = New Point(hlRightPosition,HTLine.Location.Y)

    End Sub

    ''' <summary>
    ''' Setting the text fires TextChanged, which recolours the frame; the frame is then sized to the new text.
    ''' </summary>
    Public Sub TextIn(value As String)

        Label.Text = value
        Call AreaLimitFormat

    End Sub

End Class
