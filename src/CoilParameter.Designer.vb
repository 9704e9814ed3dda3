<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CoilParameter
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
    'Non modificarla utilizzando l'editor del codice.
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
        Me.CoilValue = New System.Windows.Forms.Button()
        Me.BoolValue = New System.Windows.Forms.CheckBox()
        Me.ReadRequest2 = New System.Windows.Forms.Panel()
        Me.SuspendLayout()
        '
        'IndexM
        '
        Me.IndexM.AutoSize = True
        Me.IndexM.Location = New System.Drawing.Point(157, 97)
        Me.IndexM.Name = "IndexM"
        Me.IndexM.Size = New System.Drawing.Size(42, 13)
        Me.IndexM.TabIndex = 53
        Me.IndexM.Text = "IndexM"
        Me.IndexM.Visible = False
        '
        'Control
        '
        Me.Control.AutoSize = True
        Me.Control.Location = New System.Drawing.Point(157, 147)
        Me.Control.Name = "Control"
        Me.Control.Size = New System.Drawing.Size(40, 13)
        Me.Control.TabIndex = 52
        Me.Control.Text = "Control"
        Me.Control.Visible = False
        '
        'FirmwareName
        '
        Me.FirmwareName.AutoSize = True
        Me.FirmwareName.Location = New System.Drawing.Point(78, 147)
        Me.FirmwareName.Name = "FirmwareName"
        Me.FirmwareName.Size = New System.Drawing.Size(77, 13)
        Me.FirmwareName.TabIndex = 51
        Me.FirmwareName.Text = "FirmwareName"
        Me.FirmwareName.Visible = False
        '
        'EdsName
        '
        Me.EdsName.AutoSize = True
        Me.EdsName.Location = New System.Drawing.Point(3, 147)
        Me.EdsName.Name = "EdsName"
        Me.EdsName.Size = New System.Drawing.Size(53, 13)
        Me.EdsName.TabIndex = 50
        Me.EdsName.Text = "EdsName"
        Me.EdsName.Visible = False
        '
        'NameinList
        '
        Me.NameinList.AutoSize = True
        Me.NameinList.Location = New System.Drawing.Point(3, 72)
        Me.NameinList.Name = "NameinList"
        Me.NameinList.Size = New System.Drawing.Size(59, 13)
        Me.NameinList.TabIndex = 49
        Me.NameinList.Text = "NameinList"
        Me.NameinList.Visible = False
        '
        'MinValue
        '
        Me.MinValue.AutoSize = True
        Me.MinValue.Location = New System.Drawing.Point(78, 122)
        Me.MinValue.Name = "MinValue"
        Me.MinValue.Size = New System.Drawing.Size(51, 13)
        Me.MinValue.TabIndex = 48
        Me.MinValue.Text = "MinValue"
        Me.MinValue.Visible = False
        '
        'Register
        '
        Me.Register.AutoSize = True
        Me.Register.Location = New System.Drawing.Point(78, 172)
        Me.Register.Name = "Register"
        Me.Register.Size = New System.Drawing.Size(46, 13)
        Me.Register.TabIndex = 47
        Me.Register.Text = "Register"
        Me.Register.Visible = False
        '
        'Mode
        '
        Me.Mode.AutoSize = True
        Me.Mode.Location = New System.Drawing.Point(3, 172)
        Me.Mode.Name = "Mode"
        Me.Mode.Size = New System.Drawing.Size(34, 13)
        Me.Mode.TabIndex = 46
        Me.Mode.Text = "Mode"
        Me.Mode.Visible = False
        '
        'MaxValue
        '
        Me.MaxValue.AutoSize = True
        Me.MaxValue.Location = New System.Drawing.Point(3, 122)
        Me.MaxValue.Name = "MaxValue"
        Me.MaxValue.Size = New System.Drawing.Size(54, 13)
        Me.MaxValue.TabIndex = 45
        Me.MaxValue.Text = "MaxValue"
        Me.MaxValue.Visible = False
        '
        'Subindex
        '
        Me.Subindex.AutoSize = True
        Me.Subindex.Location = New System.Drawing.Point(78, 97)
        Me.Subindex.Name = "Subindex"
        Me.Subindex.Size = New System.Drawing.Size(51, 13)
        Me.Subindex.TabIndex = 44
        Me.Subindex.Text = "Subindex"
        Me.Subindex.Visible = False
        '
        'IndexC
        '
        Me.IndexC.AutoSize = True
        Me.IndexC.Location = New System.Drawing.Point(3, 97)
        Me.IndexC.Name = "IndexC"
        Me.IndexC.Size = New System.Drawing.Size(40, 13)
        Me.IndexC.TabIndex = 43
        Me.IndexC.Text = "IndexC"
        Me.IndexC.Visible = False
        '
        'BitHighLow
        '
        Me.BitHighLow.AutoSize = True
        Me.BitHighLow.Location = New System.Drawing.Point(157, 72)
        Me.BitHighLow.Name = "BitHighLow"
        Me.BitHighLow.Size = New System.Drawing.Size(61, 13)
        Me.BitHighLow.TabIndex = 42
        Me.BitHighLow.Text = "BitHighLow"
        Me.BitHighLow.Visible = False
        '
        'TypeData
        '
        Me.TypeData.AutoSize = True
        Me.TypeData.Location = New System.Drawing.Point(78, 72)
        Me.TypeData.Name = "TypeData"
        Me.TypeData.Size = New System.Drawing.Size(54, 13)
        Me.TypeData.TabIndex = 41
        Me.TypeData.Text = "TypeData"
        Me.TypeData.Visible = False
        '
        'ParameterNameVisualH
        '
        Me.ParameterNameVisualH.AutoSize = True
        Me.ParameterNameVisualH.Location = New System.Drawing.Point(3, 31)
        Me.ParameterNameVisualH.Name = "ParameterNameVisualH"
        Me.ParameterNameVisualH.Size = New System.Drawing.Size(91, 13)
        Me.ParameterNameVisualH.TabIndex = 40
        Me.ParameterNameVisualH.Text = "ParameterNameH"
        Me.ParameterNameVisualH.Visible = False
        '
        'ParameterNameVisual
        '
        Me.ParameterNameVisual.AutoSize = True
        Me.ParameterNameVisual.Location = New System.Drawing.Point(3, 9)
        Me.ParameterNameVisual.Name = "ParameterNameVisual"
        Me.ParameterNameVisual.Size = New System.Drawing.Size(83, 13)
        Me.ParameterNameVisual.TabIndex = 39
        Me.ParameterNameVisual.Text = "ParameterName"
        '
        'CoilValue
        '
        Me.CoilValue.BackColor = System.Drawing.Color.DarkGray
        Me.CoilValue.Location = New System.Drawing.Point(160, 5)
        Me.CoilValue.Name = "CoilValue"
        Me.CoilValue.Size = New System.Drawing.Size(22, 22)
        Me.CoilValue.TabIndex = 38
        Me.CoilValue.UseVisualStyleBackColor = False
        '
        'BoolValue
        '
        Me.BoolValue.AutoSize = True
        Me.BoolValue.Location = New System.Drawing.Point(108, 41)
        Me.BoolValue.Name = "BoolValue"
        Me.BoolValue.Size = New System.Drawing.Size(74, 17)
        Me.BoolValue.TabIndex = 54
        Me.BoolValue.Text = "BoolValue"
        Me.BoolValue.UseVisualStyleBackColor = True
        Me.BoolValue.Visible = False
        '
        'ReadRequest2
        '
        Me.ReadRequest2.Location = New System.Drawing.Point(143, 0)
        Me.ReadRequest2.Name = "ReadRequest2"
        Me.ReadRequest2.Size = New System.Drawing.Size(121, 40)
        Me.ReadRequest2.TabIndex = 55
        '
        'CoilParameter
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.BoolValue)
        Me.Controls.Add(Me.CoilValue)
        Me.Controls.Add(Me.IndexM)
        Me.Controls.Add(Me.Control)
        Me.Controls.Add(Me.ParameterNameVisual)
        Me.Controls.Add(Me.FirmwareName)
        Me.Controls.Add(Me.ParameterNameVisualH)
        Me.Controls.Add(Me.EdsName)
        Me.Controls.Add(Me.TypeData)
        Me.Controls.Add(Me.NameinList)
        Me.Controls.Add(Me.BitHighLow)
        Me.Controls.Add(Me.MinValue)
        Me.Controls.Add(Me.IndexC)
        Me.Controls.Add(Me.Register)
        Me.Controls.Add(Me.Subindex)
        Me.Controls.Add(Me.Mode)
        Me.Controls.Add(Me.MaxValue)
        Me.Controls.Add(Me.ReadRequest2)
        Me.Name = "CoilParameter"
        Me.Size = New System.Drawing.Size(267, 201)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents CoilValue As Button
    Friend WithEvents IndexM As Label
    Friend WithEvents Control As Label
    Friend WithEvents FirmwareName As Label
    Friend WithEvents EdsName As Label
    Friend WithEvents NameinList As Label
    Friend WithEvents MinValue As Label
    Friend WithEvents Register As Label
    Friend WithEvents Mode As Label
    Friend WithEvents MaxValue As Label
    Friend WithEvents Subindex As Label
    Friend WithEvents IndexC As Label
    Friend WithEvents BitHighLow As Label
    Friend WithEvents TypeData As Label
    Friend WithEvents ParameterNameVisualH As Label
    Friend WithEvents ParameterNameVisual As Label
    Friend WithEvents BoolValue As CheckBox
    Friend WithEvents ReadRequest2 As Panel
End Class
