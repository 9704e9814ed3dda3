<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class TextboxParameter
    Inherits System.Windows.Forms.UserControl

    'UserControl esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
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

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.Valuebox = New System.Windows.Forms.TextBox()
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
        Me.ReadRequest = New System.Windows.Forms.Panel()
        Me.SuspendLayout()
        '
        'Valuebox
        '
        Me.Valuebox.Location = New System.Drawing.Point(150, 8)
        Me.Valuebox.Name = "Valuebox"
        Me.Valuebox.Size = New System.Drawing.Size(90, 20)
        Me.Valuebox.TabIndex = 0
        Me.Valuebox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'IndexM
        '
        Me.IndexM.AutoSize = True
        Me.IndexM.Location = New System.Drawing.Point(157, 96)
        Me.IndexM.Name = "IndexM"
        Me.IndexM.Size = New System.Drawing.Size(42, 13)
        Me.IndexM.TabIndex = 45
        Me.IndexM.Text = "IndexM"
        Me.IndexM.Visible = False
        '
        'Control
        '
        Me.Control.AutoSize = True
        Me.Control.Location = New System.Drawing.Point(157, 146)
        Me.Control.Name = "Control"
        Me.Control.Size = New System.Drawing.Size(40, 13)
        Me.Control.TabIndex = 44
        Me.Control.Text = "Control"
        Me.Control.Visible = False
        '
        'FirmwareName
        '
        Me.FirmwareName.AutoSize = True
        Me.FirmwareName.Location = New System.Drawing.Point(78, 146)
        Me.FirmwareName.Name = "FirmwareName"
        Me.FirmwareName.Size = New System.Drawing.Size(77, 13)
        Me.FirmwareName.TabIndex = 43
        Me.FirmwareName.Text = "FirmwareName"
        Me.FirmwareName.Visible = False
        '
        'EdsName
        '
        Me.EdsName.AutoSize = True
        Me.EdsName.Location = New System.Drawing.Point(3, 146)
        Me.EdsName.Name = "EdsName"
        Me.EdsName.Size = New System.Drawing.Size(53, 13)
        Me.EdsName.TabIndex = 42
        Me.EdsName.Text = "EdsName"
        Me.EdsName.Visible = False
        '
        'NameinList
        '
        Me.NameinList.AutoSize = True
        Me.NameinList.Location = New System.Drawing.Point(3, 71)
        Me.NameinList.Name = "NameinList"
        Me.NameinList.Size = New System.Drawing.Size(59, 13)
        Me.NameinList.TabIndex = 41
        Me.NameinList.Text = "NameinList"
        Me.NameinList.Visible = False
        '
        'MinValue
        '
        Me.MinValue.AutoSize = True
        Me.MinValue.Location = New System.Drawing.Point(78, 121)
        Me.MinValue.Name = "MinValue"
        Me.MinValue.Size = New System.Drawing.Size(51, 13)
        Me.MinValue.TabIndex = 40
        Me.MinValue.Text = "MinValue"
        Me.MinValue.Visible = False
        '
        'Register
        '
        Me.Register.AutoSize = True
        Me.Register.Location = New System.Drawing.Point(78, 171)
        Me.Register.Name = "Register"
        Me.Register.Size = New System.Drawing.Size(46, 13)
        Me.Register.TabIndex = 39
        Me.Register.Text = "Register"
        Me.Register.Visible = False
        '
        'Mode
        '
        Me.Mode.AutoSize = True
        Me.Mode.Location = New System.Drawing.Point(3, 171)
        Me.Mode.Name = "Mode"
        Me.Mode.Size = New System.Drawing.Size(34, 13)
        Me.Mode.TabIndex = 38
        Me.Mode.Text = "Mode"
        Me.Mode.Visible = False
        '
        'MaxValue
        '
        Me.MaxValue.AutoSize = True
        Me.MaxValue.Location = New System.Drawing.Point(3, 121)
        Me.MaxValue.Name = "MaxValue"
        Me.MaxValue.Size = New System.Drawing.Size(54, 13)
        Me.MaxValue.TabIndex = 37
        Me.MaxValue.Text = "MaxValue"
        Me.MaxValue.Visible = False
        '
        'Subindex
        '
        Me.Subindex.AutoSize = True
        Me.Subindex.Location = New System.Drawing.Point(78, 96)
        Me.Subindex.Name = "Subindex"
        Me.Subindex.Size = New System.Drawing.Size(51, 13)
        Me.Subindex.TabIndex = 36
        Me.Subindex.Text = "Subindex"
        Me.Subindex.Visible = False
        '
        'IndexC
        '
        Me.IndexC.AutoSize = True
        Me.IndexC.Location = New System.Drawing.Point(3, 96)
        Me.IndexC.Name = "IndexC"
        Me.IndexC.Size = New System.Drawing.Size(40, 13)
        Me.IndexC.TabIndex = 35
        Me.IndexC.Text = "IndexC"
        Me.IndexC.Visible = False
        '
        'BitHighLow
        '
        Me.BitHighLow.AutoSize = True
        Me.BitHighLow.Location = New System.Drawing.Point(157, 71)
        Me.BitHighLow.Name = "BitHighLow"
        Me.BitHighLow.Size = New System.Drawing.Size(61, 13)
        Me.BitHighLow.TabIndex = 34
        Me.BitHighLow.Text = "BitHighLow"
        Me.BitHighLow.Visible = False
        '
        'TypeData
        '
        Me.TypeData.AutoSize = True
        Me.TypeData.Location = New System.Drawing.Point(78, 71)
        Me.TypeData.Name = "TypeData"
        Me.TypeData.Size = New System.Drawing.Size(54, 13)
        Me.TypeData.TabIndex = 33
        Me.TypeData.Text = "TypeData"
        Me.TypeData.Visible = False
        '
        'ParameterNameVisualH
        '
        Me.ParameterNameVisualH.AutoSize = True
        Me.ParameterNameVisualH.Location = New System.Drawing.Point(3, 30)
        Me.ParameterNameVisualH.Name = "ParameterNameVisualH"
        Me.ParameterNameVisualH.Size = New System.Drawing.Size(91, 13)
        Me.ParameterNameVisualH.TabIndex = 32
        Me.ParameterNameVisualH.Text = "ParameterNameH"
        Me.ParameterNameVisualH.Visible = False
        '
        'ParameterNameVisual
        '
        Me.ParameterNameVisual.AutoSize = True
        Me.ParameterNameVisual.Location = New System.Drawing.Point(3, 11)
        Me.ParameterNameVisual.Name = "ParameterNameVisual"
        Me.ParameterNameVisual.Size = New System.Drawing.Size(83, 13)
        Me.ParameterNameVisual.TabIndex = 31
        Me.ParameterNameVisual.Text = "ParameterName"
        '
        'ReadRequest
        '
        Me.ReadRequest.Location = New System.Drawing.Point(139, 0)
        Me.ReadRequest.Name = "ReadRequest"
        Me.ReadRequest.Size = New System.Drawing.Size(214, 43)
        Me.ReadRequest.TabIndex = 46
        '
        'TextboxParameter
        '
        Me.Controls.Add(Me.IndexM)
        Me.Controls.Add(Me.Control)
        Me.Controls.Add(Me.ParameterNameVisual)
        Me.Controls.Add(Me.FirmwareName)
        Me.Controls.Add(Me.Valuebox)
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
        Me.Controls.Add(Me.ReadRequest)
        Me.Name = "TextboxParameter"
        Me.Size = New System.Drawing.Size(356, 251)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Valuebox As TextBox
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
    Friend WithEvents ReadRequest As Panel
End Class
