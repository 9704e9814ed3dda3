<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ComboParameter
    Inherits System.Windows.Forms.UserControl

    'UserControl esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.IndexM = New System.Windows.Forms.Label()
        Me.Control = New System.Windows.Forms.Label()
        Me.FirmwareName = New System.Windows.Forms.Label()
        Me.EdsName = New System.Windows.Forms.Label()
        Me.NameinList = New System.Windows.Forms.Label()
        Me.MinValue = New System.Windows.Forms.Label()
        Me.Register = New System.Windows.Forms.Label()
        Me.Mode = New System.Windows.Forms.Label()
        Me.MaxValue = New System.Windows.Forms.Label()
        Me.Subindex = New System.Windows.Forms.Label()
        Me.IndexC = New System.Windows.Forms.Label()
        Me.BitHighLow = New System.Windows.Forms.Label()
        Me.TypeData = New System.Windows.Forms.Label()
        Me.ParameterNameVisualH = New System.Windows.Forms.Label()
        Me.ParameterNameVisual = New System.Windows.Forms.Label()
        Me.ComboBox = New System.Windows.Forms.ComboBox()
        Me.HBGreenLine = New System.Windows.Forms.Panel()
        Me.HTGreenLine = New System.Windows.Forms.Panel()
        Me.VLGreenLine = New System.Windows.Forms.Panel()
        Me.VRGreenLine = New System.Windows.Forms.Panel()
        Me.ReadRequest1 = New System.Windows.Forms.Panel()
        Me.SuspendLayout()
        '
        'IndexM
        '
        Me.IndexM.AutoSize = True
        Me.IndexM.Location = New System.Drawing.Point(157, 96)
        Me.IndexM.Name = "IndexM"
        Me.IndexM.Size = New System.Drawing.Size(42, 13)
        Me.IndexM.TabIndex = 30
        Me.IndexM.Text = "IndexM"
        Me.IndexM.Visible = False
        '
        'Control
        '
        Me.Control.AutoSize = True
        Me.Control.Location = New System.Drawing.Point(157, 146)
        Me.Control.Name = "Control"
        Me.Control.Size = New System.Drawing.Size(40, 13)
        Me.Control.TabIndex = 29
        Me.Control.Text = "Control"
        Me.Control.Visible = False
        '
        'FirmwareName
        '
        Me.FirmwareName.AutoSize = True
        Me.FirmwareName.Location = New System.Drawing.Point(78, 146)
        Me.FirmwareName.Name = "FirmwareName"
        Me.FirmwareName.Size = New System.Drawing.Size(77, 13)
        Me.FirmwareName.TabIndex = 28
        Me.FirmwareName.Text = "FirmwareName"
        Me.FirmwareName.Visible = False
        '
        'EdsName
        '
        Me.EdsName.AutoSize = True
        Me.EdsName.Location = New System.Drawing.Point(3, 146)
        Me.EdsName.Name = "EdsName"
        Me.EdsName.Size = New System.Drawing.Size(53, 13)
        Me.EdsName.TabIndex = 27
        Me.EdsName.Text = "EdsName"
        Me.EdsName.Visible = False
        '
        'NameinList
        '
        Me.NameinList.AutoSize = True
        Me.NameinList.Location = New System.Drawing.Point(3, 71)
        Me.NameinList.Name = "NameinList"
        Me.NameinList.Size = New System.Drawing.Size(59, 13)
        Me.NameinList.TabIndex = 26
        Me.NameinList.Text = "NameinList"
        Me.NameinList.Visible = False
        '
        'MinValue
        '
        Me.MinValue.AutoSize = True
        Me.MinValue.Location = New System.Drawing.Point(78, 121)
        Me.MinValue.Name = "MinValue"
        Me.MinValue.Size = New System.Drawing.Size(51, 13)
        Me.MinValue.TabIndex = 25
        Me.MinValue.Text = "MinValue"
        Me.MinValue.Visible = False
        '
        'Register
        '
        Me.Register.AutoSize = True
        Me.Register.Location = New System.Drawing.Point(78, 171)
        Me.Register.Name = "Register"
        Me.Register.Size = New System.Drawing.Size(46, 13)
        Me.Register.TabIndex = 24
        Me.Register.Text = "Register"
        Me.Register.Visible = False
        '
        'Mode
        '
        Me.Mode.AutoSize = True
        Me.Mode.Location = New System.Drawing.Point(3, 171)
        Me.Mode.Name = "Mode"
        Me.Mode.Size = New System.Drawing.Size(34, 13)
        Me.Mode.TabIndex = 23
        Me.Mode.Text = "Mode"
        Me.Mode.Visible = False
        '
        'MaxValue
        '
        Me.MaxValue.AutoSize = True
        Me.MaxValue.Location = New System.Drawing.Point(3, 121)
        Me.MaxValue.Name = "MaxValue"
        Me.MaxValue.Size = New System.Drawing.Size(54, 13)
        Me.MaxValue.TabIndex = 22
        Me.MaxValue.Text = "MaxValue"
        Me.MaxValue.Visible = False
        '
        'Subindex
        '
        Me.Subindex.AutoSize = True
        Me.Subindex.Location = New System.Drawing.Point(78, 96)
        Me.Subindex.Name = "Subindex"
        Me.Subindex.Size = New System.Drawing.Size(51, 13)
        Me.Subindex.TabIndex = 21
        Me.Subindex.Text = "Subindex"
        Me.Subindex.Visible = False
        '
        'IndexC
        '
        Me.IndexC.AutoSize = True
        Me.IndexC.Location = New System.Drawing.Point(3, 96)
        Me.IndexC.Name = "IndexC"
        Me.IndexC.Size = New System.Drawing.Size(40, 13)
        Me.IndexC.TabIndex = 20
        Me.IndexC.Text = "IndexC"
        Me.IndexC.Visible = False
        '
        'BitHighLow
        '
        Me.BitHighLow.AutoSize = True
        Me.BitHighLow.Location = New System.Drawing.Point(157, 71)
        Me.BitHighLow.Name = "BitHighLow"
        Me.BitHighLow.Size = New System.Drawing.Size(61, 13)
        Me.BitHighLow.TabIndex = 19
        Me.BitHighLow.Text = "BitHighLow"
        Me.BitHighLow.Visible = False
        '
        'TypeData
        '
        Me.TypeData.AutoSize = True
        Me.TypeData.Location = New System.Drawing.Point(78, 71)
        Me.TypeData.Name = "TypeData"
        Me.TypeData.Size = New System.Drawing.Size(54, 13)
        Me.TypeData.TabIndex = 18
        Me.TypeData.Text = "TypeData"
        Me.TypeData.Visible = False
        '
        'ParameterNameVisualH
        '
        Me.ParameterNameVisualH.AutoSize = True
        Me.ParameterNameVisualH.Location = New System.Drawing.Point(3, 30)
        Me.ParameterNameVisualH.Name = "ParameterNameVisualH"
        Me.ParameterNameVisualH.Size = New System.Drawing.Size(91, 13)
        Me.ParameterNameVisualH.TabIndex = 17
        Me.ParameterNameVisualH.Text = "ParameterNameH"
        Me.ParameterNameVisualH.Visible = False
        '
        'ParameterNameVisual
        '
        Me.ParameterNameVisual.AutoSize = True
        Me.ParameterNameVisual.Location = New System.Drawing.Point(3, 12)
        Me.ParameterNameVisual.Name = "ParameterNameVisual"
        Me.ParameterNameVisual.Size = New System.Drawing.Size(83, 13)
        Me.ParameterNameVisual.TabIndex = 16
        Me.ParameterNameVisual.Text = "ParameterName"
        '
        'ComboBox
        '
        Me.ComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox.DropDownWidth = 140
        Me.ComboBox.FormattingEnabled = True
        Me.ComboBox.Location = New System.Drawing.Point(130, 8)
        Me.ComboBox.Name = "ComboBox"
        Me.ComboBox.Size = New System.Drawing.Size(120, 21)
        Me.ComboBox.TabIndex = 3
        '
        'HBGreenLine
        '
        Me.HBGreenLine.BackColor = System.Drawing.Color.Chartreuse
        Me.HBGreenLine.Location = New System.Drawing.Point(129, 29)
        Me.HBGreenLine.Name = "HBGreenLine"
        Me.HBGreenLine.Size = New System.Drawing.Size(122, 2)
        Me.HBGreenLine.TabIndex = 31
        Me.HBGreenLine.Visible = False
        '
        'HTGreenLine
        '
        Me.HTGreenLine.BackColor = System.Drawing.Color.Chartreuse
        Me.HTGreenLine.Location = New System.Drawing.Point(129, 7)
        Me.HTGreenLine.Name = "HTGreenLine"
        Me.HTGreenLine.Size = New System.Drawing.Size(122, 2)
        Me.HTGreenLine.TabIndex = 32
        Me.HTGreenLine.Visible = False
        '
        'VLGreenLine
        '
        Me.VLGreenLine.BackColor = System.Drawing.Color.Chartreuse
        Me.VLGreenLine.Location = New System.Drawing.Point(129, 7)
        Me.VLGreenLine.Name = "VLGreenLine"
        Me.VLGreenLine.Size = New System.Drawing.Size(2, 22)
        Me.VLGreenLine.TabIndex = 32
        Me.VLGreenLine.Visible = False
        '
        'VRGreenLine
        '
        Me.VRGreenLine.BackColor = System.Drawing.Color.Chartreuse
        Me.VRGreenLine.Location = New System.Drawing.Point(250, 8)
        Me.VRGreenLine.Name = "VRGreenLine"
        Me.VRGreenLine.Size = New System.Drawing.Size(2, 22)
        Me.VRGreenLine.TabIndex = 33
        Me.VRGreenLine.Visible = False
        '
        'ReadRequest1
        '
        Me.ReadRequest1.Location = New System.Drawing.Point(113, -1)
        Me.ReadRequest1.Name = "ReadRequest1"
        Me.ReadRequest1.Size = New System.Drawing.Size(212, 43)
        Me.ReadRequest1.TabIndex = 34
        '
        'ComboParameter
        '
        Me.Controls.Add(Me.VRGreenLine)
        Me.Controls.Add(Me.VLGreenLine)
        Me.Controls.Add(Me.HTGreenLine)
        Me.Controls.Add(Me.HBGreenLine)
        Me.Controls.Add(Me.IndexM)
        Me.Controls.Add(Me.Control)
        Me.Controls.Add(Me.ParameterNameVisual)
        Me.Controls.Add(Me.FirmwareName)
        Me.Controls.Add(Me.ComboBox)
        Me.Controls.Add(Me.EdsName)
        Me.Controls.Add(Me.ParameterNameVisualH)
        Me.Controls.Add(Me.NameinList)
        Me.Controls.Add(Me.TypeData)
        Me.Controls.Add(Me.MinValue)
        Me.Controls.Add(Me.BitHighLow)
        Me.Controls.Add(Me.Register)
        Me.Controls.Add(Me.IndexC)
        Me.Controls.Add(Me.Mode)
        Me.Controls.Add(Me.Subindex)
        Me.Controls.Add(Me.MaxValue)
        Me.Controls.Add(Me.ReadRequest1)
        Me.Name = "ComboParameter"
        Me.Size = New System.Drawing.Size(328, 206)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents Control As System.Windows.Forms.Label
    Friend WithEvents FirmwareName As System.Windows.Forms.Label
    Friend WithEvents EdsName As System.Windows.Forms.Label
    Friend WithEvents NameinList As System.Windows.Forms.Label
    Friend WithEvents MinValue As System.Windows.Forms.Label
    Friend WithEvents Register As System.Windows.Forms.Label
    Friend WithEvents Mode As System.Windows.Forms.Label
    Friend WithEvents MaxValue As System.Windows.Forms.Label
    Friend WithEvents Subindex As System.Windows.Forms.Label
    Friend WithEvents IndexC As System.Windows.Forms.Label
    Friend WithEvents BitHighLow As System.Windows.Forms.Label
    Friend WithEvents TypeData As System.Windows.Forms.Label
    Friend WithEvents ParameterNameVisualH As System.Windows.Forms.Label
    Friend WithEvents ParameterNameVisual As System.Windows.Forms.Label
    Friend WithEvents IndexM As System.Windows.Forms.Label
    Friend WithEvents HBGreenLine As System.Windows.Forms.Panel
    Friend WithEvents HTGreenLine As System.Windows.Forms.Panel
    Friend WithEvents VLGreenLine As System.Windows.Forms.Panel
    Friend WithEvents VRGreenLine As System.Windows.Forms.Panel
    Friend WithEvents ReadRequest1 As System.Windows.Forms.Panel

End Class
