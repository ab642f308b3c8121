<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormLog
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormLog))
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.TsOpen = New System.Windows.Forms.ToolStripButton()
        Me.TsCiel = New System.Windows.Forms.ToolStripButton()
        Me.TsSkyMap = New System.Windows.Forms.ToolStripButton()
        Me.TsDeleteItem = New System.Windows.Forms.ToolStripButton()
        Me.TsClose = New System.Windows.Forms.ToolStripButton()
        Me.OfdLog = New System.Windows.Forms.OpenFileDialog()
        Me.DgvLog = New System.Windows.Forms.DataGridView()
        Me.Dat = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Act = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Pos = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Com = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cam = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NEx = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Exp = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Foc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Fil = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Bar = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Ori = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Pix = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Pan = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PoC = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Wmd = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TbDgvEndEdit = New System.Windows.Forms.TextBox()
        Me.PrPlanetarium = New System.Diagnostics.Process()
        Me.ToolStrip1.SuspendLayout()
        CType(Me.DgvLog, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TsOpen, Me.TsCiel, Me.TsSkyMap, Me.TsDeleteItem, Me.TsClose})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(1016, 25)
        Me.ToolStrip1.TabIndex = 1
        '
        'TsOpen
        '
        Me.TsOpen.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TsOpen.Image = CType(resources.GetObject("TsOpen.Image"), System.Drawing.Image)
        Me.TsOpen.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TsOpen.Name = "TsOpen"
        Me.TsOpen.Size = New System.Drawing.Size(23, 22)
        Me.TsOpen.Text = "Ö&ffnen"
        '
        'TsCiel
        '
        Me.TsCiel.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TsCiel.Enabled = False
        Me.TsCiel.Image = My.Resources.Resources.CartesDuCiel
        Me.TsCiel.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TsCiel.Name = "TsCiel"
        Me.TsCiel.Size = New System.Drawing.Size(23, 22)
        Me.TsCiel.Text = "Im Planetarium anzeigen"
        Me.TsCiel.ToolTipText = "Im Planetarium anzeigen (Doppelklick)"
        '
        'TsSkyMap
        '
        Me.TsSkyMap.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TsSkyMap.Image = My.Resources.Resources.MSky_Map
        Me.TsSkyMap.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TsSkyMap.Name = "TsSkyMap"
        Me.TsSkyMap.Size = New System.Drawing.Size(23, 22)
        Me.TsSkyMap.Text = "Sky-Map"
        '
        'TsDeleteItem
        '
        Me.TsDeleteItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TsDeleteItem.Enabled = False
        Me.TsDeleteItem.Image = My.Resources.Resources.BtDeleteItem
        Me.TsDeleteItem.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TsDeleteItem.Name = "TsDeleteItem"
        Me.TsDeleteItem.Size = New System.Drawing.Size(23, 22)
        Me.TsDeleteItem.Text = "Zeilen löschen"
        Me.TsDeleteItem.ToolTipText = "Markierte Zeilen löschen"
        '
        'TsClose
        '
        Me.TsClose.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.TsClose.Image = CType(resources.GetObject("TsClose.Image"), System.Drawing.Image)
        Me.TsClose.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TsClose.Name = "TsClose"
        Me.TsClose.Size = New System.Drawing.Size(67, 22)
        Me.TsClose.Text = "Schließen"
        '
        'OfdLog
        '
        Me.OfdLog.Filter = "Logs|Logbook_*.txt"
        Me.OfdLog.RestoreDirectory = True
        '
        'DgvLog
        '
        Me.DgvLog.AllowUserToAddRows = False
        Me.DgvLog.AllowUserToDeleteRows = False
        Me.DgvLog.AllowUserToOrderColumns = True
        Me.DgvLog.AllowUserToResizeRows = False
        Me.DgvLog.BackgroundColor = System.Drawing.SystemColors.Control
        Me.DgvLog.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DgvLog.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Dat, Me.Act, Me.Pos, Me.Com, Me.Cam, Me.NEx, Me.Exp, Me.Foc, Me.Fil, Me.Bar, Me.Ori, Me.Pix, Me.Pan, Me.PoC, Me.Wmd})
        Me.DgvLog.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DgvLog.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.DgvLog.Location = New System.Drawing.Point(0, 25)
        Me.DgvLog.Name = "DgvLog"
        Me.DgvLog.RowHeadersVisible = False
        Me.DgvLog.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DgvLog.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DgvLog.ShowEditingIcon = False
        Me.DgvLog.Size = New System.Drawing.Size(1016, 541)
        Me.DgvLog.TabIndex = 0
        '
        'Dat
        '
        Me.Dat.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.Dat.HeaderText = "Datum"
        Me.Dat.MinimumWidth = 60
        Me.Dat.Name = "Dat"
        Me.Dat.ReadOnly = True
        Me.Dat.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.Dat.Width = 67
        '
        'Act
        '
        Me.Act.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Act.HeaderText = "Aktion"
        Me.Act.MinimumWidth = 60
        Me.Act.Name = "Act"
        Me.Act.ReadOnly = True
        Me.Act.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Act.Width = 60
        '
        'Pos
        '
        Me.Pos.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.Pos.HeaderText = "Position"
        Me.Pos.MinimumWidth = 60
        Me.Pos.Name = "Pos"
        Me.Pos.ReadOnly = True
        Me.Pos.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Pos.Width = 60
        '
        'Com
        '
        Me.Com.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Com.HeaderText = "Bemerkung"
        Me.Com.MaxInputLength = 39
        Me.Com.MinimumWidth = 100
        Me.Com.Name = "Com"
        Me.Com.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'Cam
        '
        Me.Cam.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Cam.HeaderText = "Kamera"
        Me.Cam.MinimumWidth = 60
        Me.Cam.Name = "Cam"
        Me.Cam.ReadOnly = True
        Me.Cam.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Cam.Width = 60
        '
        'NEx
        '
        Me.NEx.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.NEx.DefaultCellStyle = DataGridViewCellStyle13
        Me.NEx.HeaderText = "Aufnahmen"
        Me.NEx.MinimumWidth = 65
        Me.NEx.Name = "NEx"
        Me.NEx.ReadOnly = True
        Me.NEx.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.NEx.Width = 65
        '
        'Exp
        '
        Me.Exp.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.Exp.DefaultCellStyle = DataGridViewCellStyle14
        Me.Exp.HeaderText = "Belichtung"
        Me.Exp.MinimumWidth = 65
        Me.Exp.Name = "Exp"
        Me.Exp.ReadOnly = True
        Me.Exp.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Exp.Width = 65
        '
        'Foc
        '
        Me.Foc.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.DisplayedCellsExceptHeader
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.Foc.DefaultCellStyle = DataGridViewCellStyle15
        Me.Foc.HeaderText = "Brennweite"
        Me.Foc.MinimumWidth = 65
        Me.Foc.Name = "Foc"
        Me.Foc.ReadOnly = True
        Me.Foc.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Foc.Width = 65
        '
        'Fil
        '
        Me.Fil.HeaderText = "Dateiname"
        Me.Fil.MinimumWidth = 100
        Me.Fil.Name = "Fil"
        Me.Fil.ReadOnly = True
        Me.Fil.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Fil.Width = 120
        '
        'Bar
        '
        Me.Bar.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.DisplayedCellsExceptHeader
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Bar.DefaultCellStyle = DataGridViewCellStyle16
        Me.Bar.HeaderText = "Barlow"
        Me.Bar.MinimumWidth = 50
        Me.Bar.Name = "Bar"
        Me.Bar.ReadOnly = True
        Me.Bar.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Bar.Width = 50
        '
        'Ori
        '
        Me.Ori.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.Ori.HeaderText = "Orientierung"
        Me.Ori.MinimumWidth = 60
        Me.Ori.Name = "Ori"
        Me.Ori.ReadOnly = True
        Me.Ori.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Ori.Width = 79
        '
        'Pix
        '
        Me.Pix.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.Pix.DefaultCellStyle = DataGridViewCellStyle17
        Me.Pix.HeaderText = "Pixel"
        Me.Pix.MinimumWidth = 40
        Me.Pix.Name = "Pix"
        Me.Pix.ReadOnly = True
        Me.Pix.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Pix.Width = 40
        '
        'Pan
        '
        Me.Pan.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.Pan.HeaderText = "Panorama"
        Me.Pan.MinimumWidth = 60
        Me.Pan.Name = "Pan"
        Me.Pan.ReadOnly = True
        Me.Pan.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Pan.Width = 69
        '
        'PoC
        '
        Me.PoC.HeaderText = "Pos.CDC"
        Me.PoC.Name = "PoC"
        Me.PoC.ReadOnly = True
        Me.PoC.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.PoC.Width = 150
        '
        'Wmd
        '
        Me.Wmd.HeaderText = "Webcam Modus"
        Me.Wmd.MinimumWidth = 60
        Me.Wmd.Name = "Wmd"
        Me.Wmd.ReadOnly = True
        Me.Wmd.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Wmd.Width = 60
        '
        'TbDgvEndEdit
        '
        Me.TbDgvEndEdit.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TbDgvEndEdit.Location = New System.Drawing.Point(12, 48)
        Me.TbDgvEndEdit.Name = "TbDgvEndEdit"
        Me.TbDgvEndEdit.Size = New System.Drawing.Size(1, 13)
        Me.TbDgvEndEdit.TabIndex = 2
        '
        'PrPlanetarium
        '
        Me.PrPlanetarium.EnableRaisingEvents = True
        Me.PrPlanetarium.StartInfo.Domain = ""
        Me.PrPlanetarium.StartInfo.LoadUserProfile = True
        Me.PrPlanetarium.StartInfo.Password = Nothing
        Me.PrPlanetarium.StartInfo.StandardErrorEncoding = Nothing
        Me.PrPlanetarium.StartInfo.StandardOutputEncoding = Nothing
        Me.PrPlanetarium.StartInfo.UserName = ""
        Me.PrPlanetarium.StartInfo.UseShellExecute = False
        Me.PrPlanetarium.SynchronizingObject = Me
        '
        'FormLog
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1016, 566)
        Me.Controls.Add(Me.TbDgvEndEdit)
        Me.Controls.Add(Me.DgvLog)
        Me.Controls.Add(Me.ToolStrip1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MinimizeBox = False
        Me.Name = "FormLog"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Logbuch"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        CType(Me.DgvLog, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents TsOpen As System.Windows.Forms.ToolStripButton
    Friend WithEvents OfdLog As System.Windows.Forms.OpenFileDialog
    Friend WithEvents DgvLog As System.Windows.Forms.DataGridView
    Friend WithEvents TbDgvEndEdit As System.Windows.Forms.TextBox
    Friend WithEvents TsCiel As System.Windows.Forms.ToolStripButton
    Friend WithEvents PrPlanetarium As System.Diagnostics.Process
    Friend WithEvents TsDeleteItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents TsClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents Dat As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Act As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Pos As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Com As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cam As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NEx As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Exp As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Foc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Fil As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Bar As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Ori As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Pix As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Pan As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PoC As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Wmd As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TsSkyMap As System.Windows.Forms.ToolStripButton
End Class
