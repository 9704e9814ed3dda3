Partial Class Form1
    Inherits System.Windows.Forms.Form

    Friend WithEvents Panel35 As Panel
    Friend WithEvents DisableSleepfor485 As Panel
    Friend WithEvents PrintToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents CharFileToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents LogHexFileToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents P254 As Panel
    Friend WithEvents P253 As Panel
    Friend WithEvents Inputlabel4 As Label
    Friend WithEvents Inputlabel3 As Label
    Friend WithEvents Label75 As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents P262 As Panel
    Friend WithEvents P258 As Panel
    Friend WithEvents P261 As Panel
    Friend WithEvents P260 As Panel
    Friend WithEvents P257 As Panel
    Friend WithEvents P259 As Panel
    Friend WithEvents P256 As Panel
    Friend WithEvents P255 As Panel
    Friend WithEvents SendNewBaud As Button
End Class
