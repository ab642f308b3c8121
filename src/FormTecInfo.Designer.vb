<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormTecInfo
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

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormTecInfo))
        Me.GbSeriell = New System.Windows.Forms.GroupBox()
        Me.BtClear = New System.Windows.Forms.Button()
        Me.RtComTeleskop = New System.Windows.Forms.RichTextBox()
        Me.CbComTeleskopOpen = New System.Windows.Forms.CheckBox()
        Me.TbComTeleskop = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.DgvParallel = New System.Windows.Forms.DataGridView()
        Me.Zweck = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Port = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Bit1 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Bit2 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Bit3 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Bit4 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Bit5 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Bit6 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Bit7 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Bit8 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.TimerPort = New System.Windows.Forms.Timer(Me.components)
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.NLzbPulse = New System.Windows.Forms.NumericUpDown()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.CbGuideNew = New System.Windows.Forms.CheckBox()
        Me.LbTime2 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.LbTime = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.BtOk = New System.Windows.Forms.Button()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.DgvSeriell = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SPort = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.RTS = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.DTR = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Data = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GbSeriell.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.DgvParallel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        CType(Me.NLzbPulse, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        CType(Me.DgvSeriell, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GbSeriell
        '
        Me.GbSeriell.Controls.Add(Me.BtClear)
        Me.GbSeriell.Controls.Add(Me.RtComTeleskop)
        Me.GbSeriell.Controls.Add(Me.CbComTeleskopOpen)
        Me.GbSeriell.Controls.Add(Me.TbComTeleskop)
        Me.GbSeriell.Controls.Add(Me.Label1)
        Me.GbSeriell.Location = New System.Drawing.Point(2, 3)
        Me.GbSeriell.Name = "GbSeriell"
        Me.GbSeriell.Size = New System.Drawing.Size(187, 423)
        Me.GbSeriell.TabIndex = 0
        Me.GbSeriell.TabStop = False
        Me.GbSeriell.Text = "Serieller Port Teleskop"
        '
        'BtClear
        '
        Me.BtClear.Location = New System.Drawing.Point(6, 394)
        Me.BtClear.Name = "BtClear"
        Me.BtClear.Size = New System.Drawing.Size(75, 23)
        Me.BtClear.TabIndex = 4
        Me.BtClear.Text = "Löschen"
        Me.BtClear.UseVisualStyleBackColor = True
        '
        'RtComTeleskop
        '
        Me.RtComTeleskop.Location = New System.Drawing.Point(6, 77)
        Me.RtComTeleskop.Name = "RtComTeleskop"
        Me.RtComTeleskop.ReadOnly = True
        Me.RtComTeleskop.Size = New System.Drawing.Size(171, 311)
        Me.RtComTeleskop.TabIndex = 3
        Me.RtComTeleskop.Text = ""
        '
        'CbComTeleskopOpen
        '
        Me.CbComTeleskopOpen.AutoSize = True
        Me.CbComTeleskopOpen.Location = New System.Drawing.Point(9, 54)
        Me.CbComTeleskopOpen.Name = "CbComTeleskopOpen"
        Me.CbComTeleskopOpen.Size = New System.Drawing.Size(87, 17)
        Me.CbComTeleskopOpen.TabIndex = 2
        Me.CbComTeleskopOpen.Text = "Port geöffnet"
        Me.CbComTeleskopOpen.UseVisualStyleBackColor = True
        '
        'TbComTeleskop
        '
        Me.TbComTeleskop.Location = New System.Drawing.Point(132, 23)
        Me.TbComTeleskop.Name = "TbComTeleskop"
        Me.TbComTeleskop.ReadOnly = True
        Me.TbComTeleskop.Size = New System.Drawing.Size(45, 20)
        Me.TbComTeleskop.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(6, 26)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(98, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Teleskopsteuerung"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.DgvParallel)
        Me.GroupBox1.Location = New System.Drawing.Point(195, 3)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(377, 111)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Parallel Ports"
        '
        'DgvParallel
        '
        Me.DgvParallel.AllowUserToAddRows = False
        Me.DgvParallel.AllowUserToDeleteRows = False
        Me.DgvParallel.AllowUserToResizeRows = False
        Me.DgvParallel.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DgvParallel.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Zweck, Me.Port, Me.Bit1, Me.Bit2, Me.Bit3, Me.Bit4, Me.Bit5, Me.Bit6, Me.Bit7, Me.Bit8})
        Me.DgvParallel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DgvParallel.Location = New System.Drawing.Point(3, 16)
        Me.DgvParallel.Name = "DgvParallel"
        Me.DgvParallel.ReadOnly = True
        Me.DgvParallel.RowHeadersVisible = False
        Me.DgvParallel.Size = New System.Drawing.Size(371, 92)
        Me.DgvParallel.TabIndex = 2
        '
        'Zweck
        '
        Me.Zweck.HeaderText = "Verwendung"
        Me.Zweck.Name = "Zweck"
        Me.Zweck.ReadOnly = True
        '
        'Port
        '
        Me.Port.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Port.HeaderText = "Port"
        Me.Port.Name = "Port"
        Me.Port.ReadOnly = True
        '
        'Bit1
        '
        Me.Bit1.HeaderText = "D0"
        Me.Bit1.Name = "Bit1"
        Me.Bit1.ReadOnly = True
        Me.Bit1.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Bit1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.Bit1.Width = 25
        '
        'Bit2
        '
        Me.Bit2.HeaderText = "D1"
        Me.Bit2.Name = "Bit2"
        Me.Bit2.ReadOnly = True
        Me.Bit2.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Bit2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.Bit2.Width = 25
        '
        'Bit3
        '
        Me.Bit3.HeaderText = "D2"
        Me.Bit3.Name = "Bit3"
        Me.Bit3.ReadOnly = True
        Me.Bit3.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Bit3.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.Bit3.Width = 25
        '
        'Bit4
        '
        Me.Bit4.HeaderText = "D3"
        Me.Bit4.Name = "Bit4"
        Me.Bit4.ReadOnly = True
        Me.Bit4.Width = 25
        '
        'Bit5
        '
        Me.Bit5.HeaderText = "D4"
        Me.Bit5.Name = "Bit5"
        Me.Bit5.ReadOnly = True
        Me.Bit5.Width = 25
        '
        'Bit6
        '
        Me.Bit6.HeaderText = "D5"
        Me.Bit6.Name = "Bit6"
        Me.Bit6.ReadOnly = True
        Me.Bit6.Width = 25
        '
        'Bit7
        '
        Me.Bit7.HeaderText = "D6"
        Me.Bit7.Name = "Bit7"
        Me.Bit7.ReadOnly = True
        Me.Bit7.Width = 25
        '
        'Bit8
        '
        Me.Bit8.HeaderText = "D7"
        Me.Bit8.Name = "Bit8"
        Me.Bit8.ReadOnly = True
        Me.Bit8.Width = 25
        '
        'TimerPort
        '
        Me.TimerPort.Interval = 500
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.NLzbPulse)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.CbGuideNew)
        Me.GroupBox2.Controls.Add(Me.LbTime2)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.LbTime)
        Me.GroupBox2.Location = New System.Drawing.Point(195, 277)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(291, 114)
        Me.GroupBox2.TabIndex = 2
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Test"
        Me.GroupBox2.Visible = False
        '
        'NLzbPulse
        '
        Me.NLzbPulse.Location = New System.Drawing.Point(129, 14)
        Me.NLzbPulse.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.NLzbPulse.Name = "NLzbPulse"
        Me.NLzbPulse.Size = New System.Drawing.Size(69, 20)
        Me.NLzbPulse.TabIndex = 13
        Me.NLzbPulse.Value = New Decimal(New Integer() {50, 0, 0, 0})
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(6, 16)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(84, 13)
        Me.Label2.TabIndex = 12
        Me.Label2.Text = "Lzb Impulsdauer"
        '
        'CbGuideNew
        '
        Me.CbGuideNew.AutoSize = True
        Me.CbGuideNew.Checked = True
        Me.CbGuideNew.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CbGuideNew.Location = New System.Drawing.Point(9, 86)
        Me.CbGuideNew.Name = "CbGuideNew"
        Me.CbGuideNew.Size = New System.Drawing.Size(78, 17)
        Me.CbGuideNew.TabIndex = 11
        Me.CbGuideNew.Text = "Neu testen"
        Me.CbGuideNew.UseVisualStyleBackColor = True
        '
        'LbTime2
        '
        Me.LbTime2.AutoSize = True
        Me.LbTime2.Location = New System.Drawing.Point(126, 70)
        Me.LbTime2.Name = "LbTime2"
        Me.LbTime2.Size = New System.Drawing.Size(13, 13)
        Me.LbTime2.TabIndex = 10
        Me.LbTime2.Text = "0"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(6, 70)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(25, 13)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "Zeit"
        '
        'LbTime
        '
        Me.LbTime.AutoSize = True
        Me.LbTime.Location = New System.Drawing.Point(61, 70)
        Me.LbTime.Name = "LbTime"
        Me.LbTime.Size = New System.Drawing.Size(13, 13)
        Me.LbTime.TabIndex = 5
        Me.LbTime.Text = "0"
        '
        'BtOk
        '
        Me.BtOk.Location = New System.Drawing.Point(204, 397)
        Me.BtOk.Name = "BtOk"
        Me.BtOk.Size = New System.Drawing.Size(75, 23)
        Me.BtOk.TabIndex = 3
        Me.BtOk.Text = "OK"
        Me.BtOk.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.DgvSeriell)
        Me.GroupBox3.Location = New System.Drawing.Point(195, 120)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(377, 111)
        Me.GroupBox3.TabIndex = 4
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Serielle Ports"
        '
        'DgvSeriell
        '
        Me.DgvSeriell.AllowUserToAddRows = False
        Me.DgvSeriell.AllowUserToDeleteRows = False
        Me.DgvSeriell.AllowUserToResizeRows = False
        Me.DgvSeriell.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DgvSeriell.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn1, Me.SPort, Me.RTS, Me.DTR, Me.Data})
        Me.DgvSeriell.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DgvSeriell.Location = New System.Drawing.Point(3, 16)
        Me.DgvSeriell.Name = "DgvSeriell"
        Me.DgvSeriell.ReadOnly = True
        Me.DgvSeriell.RowHeadersVisible = False
        Me.DgvSeriell.Size = New System.Drawing.Size(371, 92)
        Me.DgvSeriell.TabIndex = 3
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.HeaderText = "Verwendung"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        '
        'SPort
        '
        Me.SPort.HeaderText = "Port"
        Me.SPort.Name = "SPort"
        Me.SPort.ReadOnly = True
        Me.SPort.Width = 70
        '
        'RTS
        '
        Me.RTS.HeaderText = "RTS"
        Me.RTS.Name = "RTS"
        Me.RTS.ReadOnly = True
        Me.RTS.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.RTS.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.RTS.Width = 40
        '
        'DTR
        '
        Me.DTR.HeaderText = "DTR"
        Me.DTR.Name = "DTR"
        Me.DTR.ReadOnly = True
        Me.DTR.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DTR.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.DTR.Width = 40
        '
        'Data
        '
        Me.Data.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Data.HeaderText = "Data"
        Me.Data.Name = "Data"
        Me.Data.ReadOnly = True
        Me.Data.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        '
        'FormTecInfo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(575, 447)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.BtOk)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GbSeriell)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "FormTecInfo"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.Text = "Technische Informationen"
        Me.GbSeriell.ResumeLayout(False)
        Me.GbSeriell.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.DgvParallel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.NLzbPulse, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        CType(Me.DgvSeriell, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GbSeriell As System.Windows.Forms.GroupBox
    Friend WithEvents TbComTeleskop As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents CbComTeleskopOpen As System.Windows.Forms.CheckBox
    Friend WithEvents RtComTeleskop As System.Windows.Forms.RichTextBox
    Friend WithEvents BtClear As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents TimerPort As System.Windows.Forms.Timer
    Friend WithEvents DgvParallel As System.Windows.Forms.DataGridView
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents LbTime As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents LbTime2 As System.Windows.Forms.Label
    Friend WithEvents CbGuideNew As System.Windows.Forms.CheckBox
    Friend WithEvents BtOk As System.Windows.Forms.Button
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents DgvSeriell As System.Windows.Forms.DataGridView
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents NLzbPulse As System.Windows.Forms.NumericUpDown
    Friend WithEvents Zweck As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Port As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Bit1 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents Bit2 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents Bit3 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents Bit4 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents Bit5 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents Bit6 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents Bit7 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents Bit8 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SPort As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents RTS As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents DTR As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents Data As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
