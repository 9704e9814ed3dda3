<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DiagnosticPanel
    Inherits System.Windows.Forms.Form

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DiagnosticPanel))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.NErrors = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TimeStamp = New System.Windows.Forms.TextBox()
        Me.NValidError = New System.Windows.Forms.TextBox()
        Me.Labeload = New System.Windows.Forms.Label()
        Me.DNStarts = New System.Windows.Forms.TextBox()
        Me.ProgressDiagnos = New System.Windows.Forms.ProgressBar()
        Me.LoadError = New System.Windows.Forms.Button()
        Me.DiagnoseGrid = New System.Windows.Forms.DataGridView()
        Me.ErrorcodeColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Errortimecolumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Nstartcol = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Nerror = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Errorviewer = New System.Windows.Forms.TextBox()
        Me.TimeStampHDH = New System.Windows.Forms.TextBox()
        Me.NStartDH = New System.Windows.Forms.TextBox()
        Me.TimeStampSDH = New System.Windows.Forms.TextBox()
        Me.HourOverFlDH = New System.Windows.Forms.TextBox()
        Me.StartOverFlDH = New System.Windows.Forms.TextBox()
        Me.HiResDH = New System.Windows.Forms.TextBox()
        Me.ErrorCodeDH = New System.Windows.Forms.TextBox()
        Me.OPCode = New System.Windows.Forms.TextBox()
        Me.HiRes = New System.Windows.Forms.TextBox()
        Me.Hoverf = New System.Windows.Forms.TextBox()
        Me.StOverf = New System.Windows.Forms.TextBox()
        Me.nstartsV = New System.Windows.Forms.TextBox()
        Me.MsS = New System.Windows.Forms.TextBox()
        Me.HMin = New System.Windows.Forms.TextBox()
        CType(Me.DiagnoseGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(299, 121)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(49, 13)
        Me.Label1.TabIndex = 45
        Me.Label1.Text = "N° Errors"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(170, 121)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(49, 13)
        Me.Label2.TabIndex = 44
        Me.Label2.Text = "N° Starts"
        '
        'NErrors
        '
        Me.NErrors.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NErrors.Location = New System.Drawing.Point(354, 117)
        Me.NErrors.Multiline = True
        Me.NErrors.Name = "NErrors"
        Me.NErrors.Size = New System.Drawing.Size(64, 21)
        Me.NErrors.TabIndex = 43
        Me.NErrors.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(11, 154)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(30, 13)
        Me.Label4.TabIndex = 42
        Me.Label4.Text = "Time"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(11, 121)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(74, 13)
        Me.Label5.TabIndex = 41
        Me.Label5.Text = "N° Valid errors"
        '
        'TimeStamp
        '
        Me.TimeStamp.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TimeStamp.Location = New System.Drawing.Point(51, 149)
        Me.TimeStamp.Multiline = True
        Me.TimeStamp.Name = "TimeStamp"
        Me.TimeStamp.Size = New System.Drawing.Size(458, 21)
        Me.TimeStamp.TabIndex = 40
        '
        'NValidError
        '
        Me.NValidError.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NValidError.Location = New System.Drawing.Point(91, 117)
        Me.NValidError.Multiline = True
        Me.NValidError.Name = "NValidError"
        Me.NValidError.Size = New System.Drawing.Size(64, 21)
        Me.NValidError.TabIndex = 39
        Me.NValidError.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Labeload
        '
        Me.Labeload.AutoSize = True
        Me.Labeload.Location = New System.Drawing.Point(13, 59)
        Me.Labeload.Name = "Labeload"
        Me.Labeload.Size = New System.Drawing.Size(54, 13)
        Me.Labeload.TabIndex = 38
        Me.Labeload.Text = "Loading..."
        Me.Labeload.Visible = False
        '
        'DNStarts
        '
        Me.DNStarts.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DNStarts.Location = New System.Drawing.Point(225, 117)
        Me.DNStarts.Multiline = True
        Me.DNStarts.Name = "DNStarts"
        Me.DNStarts.Size = New System.Drawing.Size(64, 21)
        Me.DNStarts.TabIndex = 37
        Me.DNStarts.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ProgressDiagnos
        '
        Me.ProgressDiagnos.Location = New System.Drawing.Point(16, 74)
        Me.ProgressDiagnos.Name = "ProgressDiagnos"
        Me.ProgressDiagnos.Size = New System.Drawing.Size(402, 15)
        Me.ProgressDiagnos.TabIndex = 36
        Me.ProgressDiagnos.Visible = False
        '
        'LoadError
        '
        Me.LoadError.Location = New System.Drawing.Point(14, 6)
        Me.LoadError.Name = "LoadError"
        Me.LoadError.Size = New System.Drawing.Size(93, 34)
        Me.LoadError.TabIndex = 35
        Me.LoadError.Text = "Load"
        Me.LoadError.UseVisualStyleBackColor = True
        '
        'DiagnoseGrid
        '
        Me.DiagnoseGrid.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.DiagnoseGrid.BackgroundColor = System.Drawing.SystemColors.ButtonHighlight
        Me.DiagnoseGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DiagnoseGrid.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ErrorcodeColumn, Me.Errortimecolumn, Me.Nstartcol, Me.Nerror})
        Me.DiagnoseGrid.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.DiagnoseGrid.GridColor = System.Drawing.SystemColors.ButtonShadow
        Me.DiagnoseGrid.Location = New System.Drawing.Point(0, 186)
        Me.DiagnoseGrid.Name = "DiagnoseGrid"
        Me.DiagnoseGrid.RowHeadersVisible = False
        Me.DiagnoseGrid.Size = New System.Drawing.Size(510, 335)
        Me.DiagnoseGrid.TabIndex = 34
        '
        'ErrorcodeColumn
        '
        Me.ErrorcodeColumn.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.ErrorcodeColumn.FillWeight = 150.0!
        Me.ErrorcodeColumn.HeaderText = "Error code"
        Me.ErrorcodeColumn.Name = "ErrorcodeColumn"
        Me.ErrorcodeColumn.Width = 150
        '
        'Errortimecolumn
        '
        Me.Errortimecolumn.FillWeight = 51.98401!
        Me.Errortimecolumn.HeaderText = "Error time"
        Me.Errortimecolumn.Name = "Errortimecolumn"
        '
        'Nstartcol
        '
        Me.Nstartcol.FillWeight = 51.98401!
        Me.Nstartcol.HeaderText = "N starts"
        Me.Nstartcol.Name = "Nstartcol"
        '
        'Nerror
        '
        Me.Nerror.FillWeight = 12.37715!
        Me.Nerror.HeaderText = "N."
        Me.Nerror.Name = "Nerror"
        '
        'Errorviewer
        '
        Me.Errorviewer.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Errorviewer.Location = New System.Drawing.Point(14, 54)
        Me.Errorviewer.Multiline = True
        Me.Errorviewer.Name = "Errorviewer"
        Me.Errorviewer.Size = New System.Drawing.Size(404, 57)
        Me.Errorviewer.TabIndex = 46
        Me.Errorviewer.Visible = False
        '
        'TimeStampHDH
        '
        Me.TimeStampHDH.Location = New System.Drawing.Point(648, 74)
        Me.TimeStampHDH.Name = "TimeStampHDH"
        Me.TimeStampHDH.Size = New System.Drawing.Size(100, 20)
        Me.TimeStampHDH.TabIndex = 60
        Me.TimeStampHDH.Visible = False
        '
        'NStartDH
        '
        Me.NStartDH.Location = New System.Drawing.Point(754, 74)
        Me.NStartDH.Name = "NStartDH"
        Me.NStartDH.Size = New System.Drawing.Size(100, 20)
        Me.NStartDH.TabIndex = 59
        Me.NStartDH.Visible = False
        '
        'TimeStampSDH
        '
        Me.TimeStampSDH.Location = New System.Drawing.Point(648, 34)
        Me.TimeStampSDH.Name = "TimeStampSDH"
        Me.TimeStampSDH.Size = New System.Drawing.Size(100, 20)
        Me.TimeStampSDH.TabIndex = 58
        Me.TimeStampSDH.Visible = False
        '
        'HourOverFlDH
        '
        Me.HourOverFlDH.Location = New System.Drawing.Point(754, 54)
        Me.HourOverFlDH.Name = "HourOverFlDH"
        Me.HourOverFlDH.Size = New System.Drawing.Size(100, 20)
        Me.HourOverFlDH.TabIndex = 57
        Me.HourOverFlDH.Visible = False
        '
        'StartOverFlDH
        '
        Me.StartOverFlDH.Location = New System.Drawing.Point(648, 54)
        Me.StartOverFlDH.Name = "StartOverFlDH"
        Me.StartOverFlDH.Size = New System.Drawing.Size(100, 20)
        Me.StartOverFlDH.TabIndex = 56
        Me.StartOverFlDH.Visible = False
        '
        'HiResDH
        '
        Me.HiResDH.Location = New System.Drawing.Point(754, 34)
        Me.HiResDH.Name = "HiResDH"
        Me.HiResDH.Size = New System.Drawing.Size(100, 20)
        Me.HiResDH.TabIndex = 55
        Me.HiResDH.Visible = False
        '
        'ErrorCodeDH
        '
        Me.ErrorCodeDH.Location = New System.Drawing.Point(754, 14)
        Me.ErrorCodeDH.Name = "ErrorCodeDH"
        Me.ErrorCodeDH.Size = New System.Drawing.Size(100, 20)
        Me.ErrorCodeDH.TabIndex = 54
        Me.ErrorCodeDH.Visible = False
        '
        'OPCode
        '
        Me.OPCode.Location = New System.Drawing.Point(648, 14)
        Me.OPCode.Name = "OPCode"
        Me.OPCode.Size = New System.Drawing.Size(100, 20)
        Me.OPCode.TabIndex = 53
        Me.OPCode.Visible = False
        '
        'HiRes
        '
        Me.HiRes.Location = New System.Drawing.Point(648, 114)
        Me.HiRes.Name = "HiRes"
        Me.HiRes.Size = New System.Drawing.Size(100, 20)
        Me.HiRes.TabIndex = 52
        Me.HiRes.Visible = False
        '
        'Hoverf
        '
        Me.Hoverf.Location = New System.Drawing.Point(754, 134)
        Me.Hoverf.Name = "Hoverf"
        Me.Hoverf.Size = New System.Drawing.Size(100, 20)
        Me.Hoverf.TabIndex = 51
        Me.Hoverf.Visible = False
        '
        'StOverf
        '
        Me.StOverf.Location = New System.Drawing.Point(648, 134)
        Me.StOverf.Name = "StOverf"
        Me.StOverf.Size = New System.Drawing.Size(100, 20)
        Me.StOverf.TabIndex = 50
        Me.StOverf.Visible = False
        '
        'nstartsV
        '
        Me.nstartsV.Location = New System.Drawing.Point(754, 114)
        Me.nstartsV.Name = "nstartsV"
        Me.nstartsV.Size = New System.Drawing.Size(100, 20)
        Me.nstartsV.TabIndex = 49
        Me.nstartsV.Visible = False
        '
        'MsS
        '
        Me.MsS.Location = New System.Drawing.Point(754, 94)
        Me.MsS.Name = "MsS"
        Me.MsS.Size = New System.Drawing.Size(100, 20)
        Me.MsS.TabIndex = 48
        Me.MsS.Visible = False
        '
        'HMin
        '
        Me.HMin.Location = New System.Drawing.Point(648, 94)
        Me.HMin.Name = "HMin"
        Me.HMin.Size = New System.Drawing.Size(100, 20)
        Me.HMin.TabIndex = 47
        Me.HMin.Visible = False
        '
        'DiagnosticPanel
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(510, 521)
        Me.Controls.Add(Me.TimeStampHDH)
        Me.Controls.Add(Me.NStartDH)
        Me.Controls.Add(Me.TimeStampSDH)
        Me.Controls.Add(Me.HourOverFlDH)
        Me.Controls.Add(Me.StartOverFlDH)
        Me.Controls.Add(Me.HiResDH)
        Me.Controls.Add(Me.ErrorCodeDH)
        Me.Controls.Add(Me.OPCode)
        Me.Controls.Add(Me.HiRes)
        Me.Controls.Add(Me.Hoverf)
        Me.Controls.Add(Me.StOverf)
        Me.Controls.Add(Me.nstartsV)
        Me.Controls.Add(Me.MsS)
        Me.Controls.Add(Me.HMin)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.NErrors)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.TimeStamp)
        Me.Controls.Add(Me.NValidError)
        Me.Controls.Add(Me.Labeload)
        Me.Controls.Add(Me.DNStarts)
        Me.Controls.Add(Me.ProgressDiagnos)
        Me.Controls.Add(Me.LoadError)
        Me.Controls.Add(Me.DiagnoseGrid)
        Me.Controls.Add(Me.Errorviewer)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximumSize = New System.Drawing.Size(526, 560)
        Me.MinimumSize = New System.Drawing.Size(526, 560)
        Me.Name = "DiagnosticPanel"
        Me.ShowIcon = False
        CType(Me.DiagnoseGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Label1 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents NErrors As TextBox
    Friend WithEvents Label4 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents TimeStamp As TextBox
    Friend WithEvents NValidError As TextBox
    Friend WithEvents Labeload As Label
    Friend WithEvents DNStarts As TextBox
    Friend WithEvents ProgressDiagnos As ProgressBar
    Friend WithEvents LoadError As Button
    Friend WithEvents DiagnoseGrid As DataGridView
    Friend WithEvents ErrorcodeColumn As DataGridViewTextBoxColumn
    Friend WithEvents Errortimecolumn As DataGridViewTextBoxColumn
    Friend WithEvents Nstartcol As DataGridViewTextBoxColumn
    Friend WithEvents Nerror As DataGridViewTextBoxColumn
    Friend WithEvents Errorviewer As TextBox
    Friend WithEvents TimeStampHDH As TextBox
    Friend WithEvents NStartDH As TextBox
    Friend WithEvents TimeStampSDH As TextBox
    Friend WithEvents HourOverFlDH As TextBox
    Friend WithEvents StartOverFlDH As TextBox
    Friend WithEvents HiResDH As TextBox
    Friend WithEvents ErrorCodeDH As TextBox
    Friend WithEvents OPCode As TextBox
    Friend WithEvents HiRes As TextBox
    Friend WithEvents Hoverf As TextBox
    Friend WithEvents StOverf As TextBox
    Friend WithEvents nstartsV As TextBox
    Friend WithEvents MsS As TextBox
    Friend WithEvents HMin As TextBox
End Class
