<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormPecLog
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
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
    Friend WithEvents BPecStart As System.Windows.Forms.Button

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.BPecStart = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.NPecIntervall = New System.Windows.Forms.NumericUpDown
        Me.Label2 = New System.Windows.Forms.Label
        Me.SaveFileDialog = New System.Windows.Forms.SaveFileDialog
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.BPecClose = New System.Windows.Forms.Button
        Me.TbPecTime = New System.Windows.Forms.TextBox
        Me.TbPecPos1 = New System.Windows.Forms.TextBox
        Me.TbPecRa = New System.Windows.Forms.TextBox
        Me.TbPecDec = New System.Windows.Forms.TextBox
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.TimerPecLog = New System.Windows.Forms.Timer(Me.components)
        Me.Label6 = New System.Windows.Forms.Label
        Me.TbPecDauer = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.TbDeklination = New System.Windows.Forms.TextBox
        CType(Me.NPecIntervall, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'BPecStart
        '
        Me.BPecStart.Location = New System.Drawing.Point(18, 125)
        Me.BPecStart.Name = "BPecStart"
        Me.BPecStart.Size = New System.Drawing.Size(116, 23)
        Me.BPecStart.TabIndex = 0
        Me.BPecStart.Text = "Start"
        Me.BPecStart.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(15, 19)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(49, 15)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Intervall"
        '
        'NPecIntervall
        '
        Me.NPecIntervall.Location = New System.Drawing.Point(90, 17)
        Me.NPecIntervall.Maximum = New Decimal(New Integer() {30, 0, 0, 0})
        Me.NPecIntervall.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NPecIntervall.Name = "NPecIntervall"
        Me.NPecIntervall.Size = New System.Drawing.Size(59, 20)
        Me.NPecIntervall.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.NPecIntervall, "Intervall, in dem die Position protokolliert werden soll")
        Me.NPecIntervall.Value = New Decimal(New Integer() {2, 0, 0, 0})
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(159, 19)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(26, 15)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "sec"
        '
        'SaveFileDialog
        '
        Me.SaveFileDialog.DefaultExt = "csv"
        Me.SaveFileDialog.FileName = "Drift"
        Me.SaveFileDialog.Filter = "CSV|*.csv"
        Me.SaveFileDialog.Title = "Daten sichern"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(15, 74)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(27, 15)
        Me.Label4.TabIndex = 7
        Me.Label4.Text = "Zeit"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(89, 74)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(51, 15)
        Me.Label5.TabIndex = 8
        Me.Label5.Text = "Position"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(159, 74)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(62, 15)
        Me.Label7.TabIndex = 10
        Me.Label7.Text = "Ra arcsec"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(234, 74)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(68, 15)
        Me.Label8.TabIndex = 11
        Me.Label8.Text = "Dec arcsec"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'BPecClose
        '
        Me.BPecClose.Location = New System.Drawing.Point(162, 125)
        Me.BPecClose.Name = "BPecClose"
        Me.BPecClose.Size = New System.Drawing.Size(116, 23)
        Me.BPecClose.TabIndex = 12
        Me.BPecClose.Text = "Beenden"
        Me.BPecClose.UseVisualStyleBackColor = True
        '
        'TbPecTime
        '
        Me.TbPecTime.Location = New System.Drawing.Point(18, 90)
        Me.TbPecTime.Name = "TbPecTime"
        Me.TbPecTime.ReadOnly = True
        Me.TbPecTime.Size = New System.Drawing.Size(55, 20)
        Me.TbPecTime.TabIndex = 13
        '
        'TbPecPos1
        '
        Me.TbPecPos1.Location = New System.Drawing.Point(90, 90)
        Me.TbPecPos1.Name = "TbPecPos1"
        Me.TbPecPos1.ReadOnly = True
        Me.TbPecPos1.Size = New System.Drawing.Size(55, 20)
        Me.TbPecPos1.TabIndex = 14
        '
        'TbPecRa
        '
        Me.TbPecRa.Location = New System.Drawing.Point(162, 90)
        Me.TbPecRa.Name = "TbPecRa"
        Me.TbPecRa.ReadOnly = True
        Me.TbPecRa.Size = New System.Drawing.Size(55, 20)
        Me.TbPecRa.TabIndex = 16
        '
        'TbPecDec
        '
        Me.TbPecDec.Location = New System.Drawing.Point(237, 90)
        Me.TbPecDec.Name = "TbPecDec"
        Me.TbPecDec.ReadOnly = True
        Me.TbPecDec.Size = New System.Drawing.Size(55, 20)
        Me.TbPecDec.TabIndex = 17
        '
        'TimerPecLog
        '
        Me.TimerPecLog.Interval = 2000
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(15, 166)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(41, 15)
        Me.Label6.TabIndex = 18
        Me.Label6.Text = "Dauer"
        '
        'TbPecDauer
        '
        Me.TbPecDauer.Location = New System.Drawing.Point(79, 163)
        Me.TbPecDauer.Name = "TbPecDauer"
        Me.TbPecDauer.ReadOnly = True
        Me.TbPecDauer.Size = New System.Drawing.Size(55, 20)
        Me.TbPecDauer.TabIndex = 19
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(15, 49)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(69, 15)
        Me.Label9.TabIndex = 20
        Me.Label9.Text = "Deklination"
        '
        'TbDeklination
        '
        Me.TbDeklination.Location = New System.Drawing.Point(90, 46)
        Me.TbDeklination.Name = "TbDeklination"
        Me.TbDeklination.ReadOnly = True
        Me.TbDeklination.Size = New System.Drawing.Size(60, 20)
        Me.TbDeklination.TabIndex = 21
        '
        'FormPecLog
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(304, 196)
        Me.Controls.Add(Me.TbDeklination)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.TbPecDauer)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.TbPecDec)
        Me.Controls.Add(Me.TbPecRa)
        Me.Controls.Add(Me.TbPecPos1)
        Me.Controls.Add(Me.TbPecTime)
        Me.Controls.Add(Me.BPecClose)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.NPecIntervall)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.BPecStart)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FormPecLog"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.Text = "Periodischen Fehler aufzeichnen"
        CType(Me.NPecIntervall, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents NPecIntervall As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents SaveFileDialog As System.Windows.Forms.SaveFileDialog
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents BPecClose As System.Windows.Forms.Button
    Friend WithEvents TbPecTime As System.Windows.Forms.TextBox
    Friend WithEvents TbPecPos1 As System.Windows.Forms.TextBox
    Friend WithEvents TbPecRa As System.Windows.Forms.TextBox
    Friend WithEvents TbPecDec As System.Windows.Forms.TextBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents TimerPecLog As System.Windows.Forms.Timer
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents TbPecDauer As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents TbDeklination As System.Windows.Forms.TextBox
End Class
