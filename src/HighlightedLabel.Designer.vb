<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class HighlightedLabel
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.Label = New System.Windows.Forms.Label()
        Me.HBLine = New System.Windows.Forms.Panel()
        Me.HTLine = New System.Windows.Forms.Panel()
        Me.VFixedLine = New System.Windows.Forms.Panel()
        Me.VRLine = New System.Windows.Forms.Panel()
        Me.SuspendLayout()
        '
        'Label
        '
        Me.Label.AutoSize = True
        Me.Label.Location = New System.Drawing.Point(3, 4)
        Me.Label.Name = "Label"
        Me.Label.Size = New System.Drawing.Size(28, 13)
        Me.Label.TabIndex = 0
        Me.Label.Text = "AAA"
        '
        'HBLine
        '
        Me.HBLine.BackColor = System.Drawing.Color.Red
        Me.HBLine.Location = New System.Drawing.Point(0, 20)
        Me.HBLine.Name = "HBLine"
        Me.HBLine.Size = New System.Drawing.Size(33, 1)
        Me.HBLine.TabIndex = 1
        '
        'HTLine
        '
        Me.HTLine.BackColor = System.Drawing.Color.Red
        Me.HTLine.Location = New System.Drawing.Point(0, 0)
        Me.HTLine.Name = "HTLine"
        Me.HTLine.Size = New System.Drawing.Size(33, 1)
        Me.HTLine.TabIndex = 2
        '
        'VFixedLine
        '
        Me.VFixedLine.BackColor = System.Drawing.Color.Red
        Me.VFixedLine.Location = New System.Drawing.Point(0, 0)
        Me.VFixedLine.Name = "VFixedLine"
        Me.VFixedLine.Size = New System.Drawing.Size(1, 20)
        Me.VFixedLine.TabIndex = 2
        '
        'VRLine
        '
        Me.VRLine.BackColor = System.Drawing.Color.Red
        Me.VRLine.Location = New System.Drawing.Point(33, 0)
        Me.VRLine.Name = "VRLine"
        Me.VRLine.Size = New System.Drawing.Size(1, 21)
        Me.VRLine.TabIndex = 3
        '
        'HighlightedLabel
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.VRLine)
        Me.Controls.Add(Me.VFixedLine)
        Me.Controls.Add(Me.HTLine)
        Me.Controls.Add(Me.HBLine)
        Me.Controls.Add(Me.Label)
        Me.Name = "HighlightedLabel"
        Me.Size = New System.Drawing.Size(361, 41)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Label As Label
    Friend WithEvents HBLine As Panel
    Friend WithEvents HTLine As Panel
    Friend WithEvents VFixedLine As Panel
    Friend WithEvents VRLine As Panel
End Class
