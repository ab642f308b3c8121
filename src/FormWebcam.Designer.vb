Imports System.IO
Imports System.Runtime.InteropServices

Partial Class FormWebcam
    Inherits System.Windows.Forms.Form

    'Hinweis: Die folgende Prozedur ist für den Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormWebcam))
        Me.PWebcam = New System.Windows.Forms.Panel
        Me.PbWebcam = New System.Windows.Forms.PictureBox
        Me.PbPreview = New System.Windows.Forms.PictureBox
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.DateiToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.MOpen = New System.Windows.Forms.ToolStripMenuItem
        Me.MWebcam = New System.Windows.Forms.ToolStripMenuItem
        Me.MDslrExt = New System.Windows.Forms.ToolStripMenuItem
        Me.MWebcamExt = New System.Windows.Forms.ToolStripMenuItem
        Me.MBeobachten = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator
        Me.MSpeichern = New System.Windows.Forms.ToolStripMenuItem
        Me.MSpeichernunter = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator
        Me.BeendenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.BearbeitenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.MDunkelbild = New System.Windows.Forms.ToolStripMenuItem
        Me.MAktuellesBildAlsDunkelbildVerwenden = New System.Windows.Forms.ToolStripMenuItem
        Me.MDunkelbildLaden = New System.Windows.Forms.ToolStripMenuItem
        Me.MDunkelbildabzugAktiv = New System.Windows.Forms.ToolStripMenuItem
        Me.MSuchen = New System.Windows.Forms.ToolStripMenuItem
        Me.MSuchenBeenden = New System.Windows.Forms.ToolStripMenuItem
        Me.MFokushilfe = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator
        Me.MDeleteImage = New System.Windows.Forms.ToolStripMenuItem
        Me.MAnzeige = New System.Windows.Forms.ToolStripMenuItem
        Me.MGetPrevPic = New System.Windows.Forms.ToolStripMenuItem
        Me.MGetNextPic = New System.Windows.Forms.ToolStripMenuItem
        Me.MZoom = New System.Windows.Forms.ToolStripMenuItem
        Me.MZoom025 = New System.Windows.Forms.ToolStripMenuItem
        Me.MZoom050 = New System.Windows.Forms.ToolStripMenuItem
        Me.MZoom100 = New System.Windows.Forms.ToolStripMenuItem
        Me.MZoom200 = New System.Windows.Forms.ToolStripMenuItem
        Me.MZoom400 = New System.Windows.Forms.ToolStripMenuItem
        Me.MFadenkreuz = New System.Windows.Forms.ToolStripMenuItem
        Me.ExtrasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.MVideoquelle = New System.Windows.Forms.ToolStripMenuItem
        Me.MVideokomprimierung = New System.Windows.Forms.ToolStripMenuItem
        Me.MVideoformat = New System.Windows.Forms.ToolStripMenuItem
        Me.MBarlow = New System.Windows.Forms.ToolStripMenuItem
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip
        Me.TssRektaszension = New System.Windows.Forms.ToolStripStatusLabel
        Me.TssDeklination = New System.Windows.Forms.ToolStripStatusLabel
        Me.TssLum = New System.Windows.Forms.ToolStripStatusLabel
        Me.TssZiel = New System.Windows.Forms.ToolStripStatusLabel
        Me.TssGuideRa = New System.Windows.Forms.ToolStripStatusLabel
        Me.TssGuideDec = New System.Windows.Forms.ToolStripStatusLabel
        Me.TssFps = New System.Windows.Forms.ToolStripStatusLabel
        Me.TssHintergrund = New System.Windows.Forms.ToolStripStatusLabel
        Me.TssTest = New System.Windows.Forms.ToolStripStatusLabel
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.NPixel = New System.Windows.Forms.NumericUpDown
        Me.CmPixel = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.CmPixel1 = New System.Windows.Forms.ToolStripMenuItem
        Me.CmPixel2 = New System.Windows.Forms.ToolStripMenuItem
        Me.CmPixel3 = New System.Windows.Forms.ToolStripMenuItem
        Me.NBrennweite = New System.Windows.Forms.NumericUpDown
        Me.CmBrennweite = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.Ts1200 = New System.Windows.Forms.ToolStripMenuItem
        Me.Ts500 = New System.Windows.Forms.ToolStripMenuItem
        Me.Ts300 = New System.Windows.Forms.ToolStripMenuItem
        Me.Ts200 = New System.Windows.Forms.ToolStripMenuItem
        Me.Ts135 = New System.Windows.Forms.ToolStripMenuItem
        Me.Ts50 = New System.Windows.Forms.ToolStripMenuItem
        Me.Ts35 = New System.Windows.Forms.ToolStripMenuItem
        Me.Ts24 = New System.Windows.Forms.ToolStripMenuItem
        Me.LBrennweite = New System.Windows.Forms.Label
        Me.NDeklination = New System.Windows.Forms.NumericUpDown
        Me.OpenFileDialog = New System.Windows.Forms.OpenFileDialog
        Me.FileSystemWatcher = New System.IO.FileSystemWatcher
        Me.FolderBrowserDialog = New System.Windows.Forms.FolderBrowserDialog
        Me.OpenFileDialogDark = New System.Windows.Forms.OpenFileDialog
        Me.PrDcraw = New System.Diagnostics.Process
        Me.PrDslr = New System.Diagnostics.Process
        Me.PrWebcam = New System.Diagnostics.Process
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip
        Me.BWebcam = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.BSuchen = New System.Windows.Forms.ToolStripButton
        Me.BSuchenBeenden = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.BGetPrevPic = New System.Windows.Forms.ToolStripButton
        Me.BGetNextPic = New System.Windows.Forms.ToolStripButton
        Me.BZoom = New System.Windows.Forms.ToolStripDropDownButton
        Me.BZoom025 = New System.Windows.Forms.ToolStripMenuItem
        Me.BZoom050 = New System.Windows.Forms.ToolStripMenuItem
        Me.BZoom100 = New System.Windows.Forms.ToolStripMenuItem
        Me.BZoom200 = New System.Windows.Forms.ToolStripMenuItem
        Me.BZoom400 = New System.Windows.Forms.ToolStripMenuItem
        Me.BFadenkreuz = New System.Windows.Forms.ToolStripButton
        Me.BFokushilfe = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.BVideoquelle = New System.Windows.Forms.ToolStripButton
        Me.BDark = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator
        Me.BBarlow = New System.Windows.Forms.ToolStripButton
        Me.SaveFileDialog = New System.Windows.Forms.SaveFileDialog
        Me.TimerDiaNavigation = New System.Windows.Forms.Timer(Me.components)
        Me.TimerLzbBel = New System.Windows.Forms.Timer(Me.components)
        Me.TimerLzbPulse = New System.Windows.Forms.Timer(Me.components)
        Me.TimerLzbCountdown = New System.Windows.Forms.Timer(Me.components)
        Me.TimerLzbWait = New System.Windows.Forms.Timer(Me.components)
        Me.TimerCapture = New System.Windows.Forms.Timer(Me.components)
        Me.TimerScroll = New System.Windows.Forms.Timer(Me.components)
        Me.TimerPano = New System.Windows.Forms.Timer(Me.components)
        Me.Label2 = New System.Windows.Forms.Label
        Me.TimerCanon = New System.Windows.Forms.Timer(Me.components)
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog
        Me.TimerDslrGuideRausch = New System.Windows.Forms.Timer(Me.components)
        Me.PrExiftoolWrite = New System.Diagnostics.Process
        Me.TimerDrift = New System.Windows.Forms.Timer(Me.components)
        Me.LbDeklination = New System.Windows.Forms.Label
        Me.PWebcam.SuspendLayout()
        CType(Me.PbWebcam, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbPreview, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MenuStrip1.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        CType(Me.NPixel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.CmPixel.SuspendLayout()
        CType(Me.NBrennweite, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.CmBrennweite.SuspendLayout()
        CType(Me.NDeklination, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FileSystemWatcher, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'PWebcam
        '
        Me.PWebcam.AutoScroll = True
        Me.PWebcam.BackColor = System.Drawing.Color.Transparent
        Me.PWebcam.Controls.Add(Me.PbWebcam)
        Me.PWebcam.Location = New System.Drawing.Point(0, 94)
        Me.PWebcam.Name = "PWebcam"
        Me.PWebcam.Size = New System.Drawing.Size(660, IDS_CAP_STAT_LIVE_MODE)
        Me.PWebcam.TabIndex = 2
        '
        'PbWebcam
        '
        Me.PbWebcam.BackColor = System.Drawing.Color.Transparent
        Me.PbWebcam.Cursor = System.Windows.Forms.Cursors.Cross
        Me.PbWebcam.Location = New System.Drawing.Point(-1, -1)
        Me.PbWebcam.Name = "PbWebcam"
        Me.PbWebcam.Size = New System.Drawing.Size(640, 480)
        Me.PbWebcam.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PbWebcam.TabIndex = 1
        Me.PbWebcam.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PbWebcam, "Rechte Maustaste = Ziel festlegen" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Linke Maustaste = Ziel a" & _
                "nsteuern" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Ziehen mit gedrückter linker Maust" & _
                "aste")
        '
        'PbPreview
        '
        Me.PbPreview.Cursor = System.Windows.Forms.Cursors.Default
        Me.PbPreview.Location = New System.Drawing.Point(0, 80)
        Me.PbPreview.Name = "PbPreview"
        Me.PbPreview.Size = New System.Drawing.Size(640, 480)
        Me.PbPreview.TabIndex = 11
        Me.PbPreview.TabStop = False
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DateiToolStripMenuItem, Me.BearbeitenToolStripMenuItem, Me.MAnzeige, Me.ExtrasToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(660, 24)
        Me.MenuStrip1.TabIndex = 0
        '
        'DateiToolStripMenuItem
        '
        Me.DateiToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MOpen, Me.MWebcam, Me.MDslrExt, Me.MWebcamExt, Me.MBeobachten, Me.ToolStripSeparator4, Me.MSpeichern, Me.MSpeichernunter, Me.ToolStripSeparator5, Me.BeendenToolStripMenuItem})
        Me.DateiToolStripMenuItem.Name = "DateiToolStripMenuItem"
        Me.DateiToolStripMenuItem.Size = New System.Drawing.Size(35, 20)
        Me.DateiToolStripMenuItem.Text = "Bild"
        '
        'MOpen
        '
        Me.MOpen.Image = CType(resources.GetObject("MOpen.Image"), System.Drawing.Image)
        Me.MOpen.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.MOpen.Name = "MOpen"
        Me.MOpen.Size = New System.Drawing.Size(220, 22)
        Me.MOpen.Text = "Ö&ffnen"
        '
        'MWebcam
        '
        Me.MWebcam.CheckOnClick = True
        Me.MWebcam.Image = CType(resources.GetObject("MWebcam.Image"), System.Drawing.Image)
        Me.MWebcam.Name = "MWebcam"
        Me.MWebcam.Size = New System.Drawing.Size(220, 22)
        Me.MWebcam.Text = "von Webcam öffnen"
        '
        'MDslrExt
        '
        Me.MDslrExt.CheckOnClick = True
        Me.MDslrExt.Image = CType(resources.GetObject("MDslrExt.Image"), System.Drawing.Image)
        Me.MDslrExt.Name = "MDslrExt"
        Me.MDslrExt.Size = New System.Drawing.Size(220, 22)
        Me.MDslrExt.Text = "von DSLR (extern) öffnen"
        '
        'MWebcamExt
        '
        Me.MWebcamExt.CheckOnClick = True
        Me.MWebcamExt.Image = CType(resources.GetObject("MWebcamExt.Image"), System.Drawing.Image)
        Me.MWebcamExt.Name = "MWebcamExt"
        Me.MWebcamExt.Size = New System.Drawing.Size(220, 22)
        Me.MWebcamExt.Text = "von Kamera (extern) öffnen"
        '
        'MBeobachten
        '
        Me.MBeobachten.CheckOnClick = True
        Me.MBeobachten.Name = "MBeobachten"
        Me.MBeobachten.Size = New System.Drawing.Size(220, 22)
        Me.MBeobachten.Text = "Ordner beobachten"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(217, 6)
        '
        'MSpeichern
        '
        Me.MSpeichern.Image = CType(resources.GetObject("MSpeichern.Image"), System.Drawing.Image)
        Me.MSpeichern.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.MSpeichern.Name = "MSpeichern"
        Me.MSpeichern.Size = New System.Drawing.Size(220, 22)
        Me.MSpeichern.Text = "&Speichern"
        '
        'MSpeichernunter
        '
        Me.MSpeichernunter.Name = "MSpeichernunter"
        Me.MSpeichernunter.Size = New System.Drawing.Size(220, 22)
        Me.MSpeichernunter.Text = "Speichern unter"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(217, 6)
        '
        'BeendenToolStripMenuItem
        '
        Me.BeendenToolStripMenuItem.Name = "BeendenToolStripMenuItem"
        Me.BeendenToolStripMenuItem.Size = New System.Drawing.Size(220, 22)
        Me.BeendenToolStripMenuItem.Text = "&Beenden"
        '
        'BearbeitenToolStripMenuItem
        '
        Me.BearbeitenToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MDunkelbild, Me.MSuchen, Me.MSuchenBeenden, Me.MFokushilfe, Me.ToolStripSeparator7, Me.MDeleteImage})
        Me.BearbeitenToolStripMenuItem.Name = "BearbeitenToolStripMenuItem"
        Me.BearbeitenToolStripMenuItem.Size = New System.Drawing.Size(71, 20)
        Me.BearbeitenToolStripMenuItem.Text = "&Bearbeiten"
        '
        'MDunkelbild
        '
        Me.MDunkelbild.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MAktuellesBildAlsDunkelbildVerwenden, Me.MDunkelbildLaden, Me.MDunkelbildabzugAktiv})
        Me.MDunkelbild.Name = "MDunkelbild"
        Me.MDunkelbild.Size = New System.Drawing.Size(213, 22)
        Me.MDunkelbild.Text = "Dunkelbildabzug"
        '
        'MAktuellesBildAlsDunkelbildVerwenden
        '
        Me.MAktuellesBildAlsDunkelbildVerwenden.Enabled = False
        Me.MAktuellesBildAlsDunkelbildVerwenden.Image = My.Resources.Resources.Dark2
        Me.MAktuellesBildAlsDunkelbildVerwenden.Name = "MAktuellesBildAlsDunkelbildVerwenden"
        Me.MAktuellesBildAlsDunkelbildVerwenden.Size = New System.Drawing.Size(271, 22)
        Me.MAktuellesBildAlsDunkelbildVerwenden.Text = "Aktuelles Bild als Dunkelbild verwenden"
        '
        'MDunkelbildLaden
        '
        Me.MDunkelbildLaden.Name = "MDunkelbildLaden"
        Me.MDunkelbildLaden.Size = New System.Drawing.Size(271, 22)
        Me.MDunkelbildLaden.Text = "Dunkelbild laden"
        '
        'MDunkelbildabzugAktiv
        '
        Me.MDunkelbildabzugAktiv.CheckOnClick = True
        Me.MDunkelbildabzugAktiv.Name = "MDunkelbildabzugAktiv"
        Me.MDunkelbildabzugAktiv.Size = New System.Drawing.Size(271, 22)
        Me.MDunkelbildabzugAktiv.Text = "Dunkelbildabzug aktiv"
        '
        'MSuchen
        '
        Me.MSuchen.Image = My.Resources.Resources.Suche5
        Me.MSuchen.Name = "MSuchen"
        Me.MSuchen.Size = New System.Drawing.Size(213, 22)
        Me.MSuchen.Tag = "Suche"
        Me.MSuchen.Text = "Suchen"
        '
        'MSuchenBeenden
        '
        Me.MSuchenBeenden.Image = My.Resources.Resources.Suche0
        Me.MSuchenBeenden.Name = "MSuchenBeenden"
        Me.MSuchenBeenden.Size = New System.Drawing.Size(213, 22)
        Me.MSuchenBeenden.Text = "Suchen beenden"
        '
        'MFokushilfe
        '
        Me.MFokushilfe.CheckOnClick = True
        Me.MFokushilfe.Name = "MFokushilfe"
        Me.MFokushilfe.Size = New System.Drawing.Size(213, 22)
        Me.MFokushilfe.Text = "Fokushilfe"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(210, 6)
        '
        'MDeleteImage
        '
        Me.MDeleteImage.Enabled = False
        Me.MDeleteImage.Name = "MDeleteImage"
        Me.MDeleteImage.ShortcutKeyDisplayString = "Entf"
        Me.MDeleteImage.Size = New System.Drawing.Size(213, 22)
        Me.MDeleteImage.Text = "Aktuelles Bild löschen"
        '
        'MAnzeige
        '
        Me.MAnzeige.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MGetPrevPic, Me.MGetNextPic, Me.MZoom, Me.MFadenkreuz})
        Me.MAnzeige.Name = "MAnzeige"
        Me.MAnzeige.Size = New System.Drawing.Size(57, 20)
        Me.MAnzeige.Text = "Anzeige"
        '
        'MGetPrevPic
        '
        Me.MGetPrevPic.Name = "MGetPrevPic"
        Me.MGetPrevPic.Size = New System.Drawing.Size(148, 22)
        Me.MGetPrevPic.Text = "Voriges Bild"
        '
        'MGetNextPic
        '
        Me.MGetNextPic.Name = "MGetNextPic"
        Me.MGetNextPic.Size = New System.Drawing.Size(148, 22)
        Me.MGetNextPic.Text = "Nächstes Bild"
        '
        'MZoom
        '
        Me.MZoom.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MZoom025, Me.MZoom050, Me.MZoom100, Me.MZoom200, Me.MZoom400})
        Me.MZoom.Name = "MZoom"
        Me.MZoom.Size = New System.Drawing.Size(148, 22)
        Me.MZoom.Text = "Zoom"
        '
        'MZoom025
        '
        Me.MZoom025.CheckOnClick = True
        Me.MZoom025.Name = "MZoom025"
        Me.MZoom025.Size = New System.Drawing.Size(114, 22)
        Me.MZoom025.Text = "25%"
        '
        'MZoom050
        '
        Me.MZoom050.CheckOnClick = True
        Me.MZoom050.Name = "MZoom050"
        Me.MZoom050.Size = New System.Drawing.Size(114, 22)
        Me.MZoom050.Text = "50%"
        '
        'MZoom100
        '
        Me.MZoom100.Checked = True
        Me.MZoom100.CheckOnClick = True
        Me.MZoom100.CheckState = System.Windows.Forms.CheckState.Checked
        Me.MZoom100.Name = "MZoom100"
        Me.MZoom100.Size = New System.Drawing.Size(114, 22)
        Me.MZoom100.Text = "100%"
        '
        'MZoom200
        '
        Me.MZoom200.CheckOnClick = True
        Me.MZoom200.Name = "MZoom200"
        Me.MZoom200.Size = New System.Drawing.Size(114, 22)
        Me.MZoom200.Text = "200%"
        '
        'MZoom400
        '
        Me.MZoom400.CheckOnClick = True
        Me.MZoom400.Name = "MZoom400"
        Me.MZoom400.Size = New System.Drawing.Size(114, 22)
        Me.MZoom400.Text = "400%"
        '
        'MFadenkreuz
        '
        Me.MFadenkreuz.Checked = True
        Me.MFadenkreuz.CheckOnClick = True
        Me.MFadenkreuz.CheckState = System.Windows.Forms.CheckState.Checked
        Me.MFadenkreuz.Name = "MFadenkreuz"
        Me.MFadenkreuz.Size = New System.Drawing.Size(148, 22)
        Me.MFadenkreuz.Text = "Fadenkreuz"
        '
        'ExtrasToolStripMenuItem
        '
        Me.ExtrasToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MVideoquelle, Me.MVideokomprimierung, Me.MVideoformat, Me.MBarlow})
        Me.ExtrasToolStripMenuItem.Name = "ExtrasToolStripMenuItem"
        Me.ExtrasToolStripMenuItem.Size = New System.Drawing.Size(50, 20)
        Me.ExtrasToolStripMenuItem.Text = "E&xtras"
        '
        'MVideoquelle
        '
        Me.MVideoquelle.Enabled = False
        Me.MVideoquelle.Name = "MVideoquelle"
        Me.MVideoquelle.Size = New System.Drawing.Size(180, 22)
        Me.MVideoquelle.Text = "Belichtung"
        '
        'MVideokomprimierung
        '
        Me.MVideokomprimierung.Enabled = False
        Me.MVideokomprimierung.Name = "MVideokomprimierung"
        Me.MVideokomprimierung.Size = New System.Drawing.Size(180, 22)
        Me.MVideokomprimierung.Text = "Videokomprimierung"
        '
        'MVideoformat
        '
        Me.MVideoformat.Enabled = False
        Me.MVideoformat.Name = "MVideoformat"
        Me.MVideoformat.Size = New System.Drawing.Size(180, 22)
        Me.MVideoformat.Text = "Videoformat"
        '
        'MBarlow
        '
        Me.MBarlow.CheckOnClick = True
        Me.MBarlow.Name = "MBarlow"
        Me.MBarlow.Size = New System.Drawing.Size(180, 22)
        Me.MBarlow.Text = "Barlow"
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TssRektaszension, Me.TssDeklination, Me.TssLum, Me.TssZiel, Me.TssGuideRa, Me.TssGuideDec, Me.TssFps, Me.TssHintergrund, Me.TssTest})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 576)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.ShowItemToolTips = True
        Me.StatusStrip1.Size = New System.Drawing.Size(660, 22)
        Me.StatusStrip1.SizingGrip = False
        Me.StatusStrip1.TabIndex = 3
        '
        'TssRektaszension
        '
        Me.TssRektaszension.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Right
        Me.TssRektaszension.Name = "TssRektaszension"
        Me.TssRektaszension.Size = New System.Drawing.Size(29, 17)
        Me.TssRektaszension.Text = "RA:"
        Me.TssRektaszension.ToolTipText = "Rektaszension der Montierung"
        '
        'TssDeklination
        '
        Me.TssDeklination.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Right
        Me.TssDeklination.Name = "TssDeklination"
        Me.TssDeklination.Size = New System.Drawing.Size(28, 17)
        Me.TssDeklination.Text = "DE:"
        Me.TssDeklination.ToolTipText = "Deklination der Montierung"
        '
        'TssLum
        '
        Me.TssLum.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Right
        Me.TssLum.Name = "TssLum"
        Me.TssLum.Size = New System.Drawing.Size(4, 17)
        Me.TssLum.ToolTipText = "Helligkeit"
        '
        'TssZiel
        '
        Me.TssZiel.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Right
        Me.TssZiel.Name = "TssZiel"
        Me.TssZiel.Size = New System.Drawing.Size(27, 17)
        Me.TssZiel.Text = "Ziel"
        Me.TssZiel.ToolTipText = "Position des Zielpunktes"
        '
        'TssGuideRa
        '
        Me.TssGuideRa.Name = "TssGuideRa"
        Me.TssGuideRa.Size = New System.Drawing.Size(0, 17)
        Me.TssGuideRa.ToolTipText = "Guidingkorrektur"
        Me.TssGuideRa.Visible = False
        '
        'TssGuideDec
        '
        Me.TssGuideDec.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Right
        Me.TssGuideDec.Name = "TssGuideDec"
        Me.TssGuideDec.Size = New System.Drawing.Size(4, 17)
        Me.TssGuideDec.ToolTipText = "Guidingkorrektur"
        Me.TssGuideDec.Visible = False
        '
        'TssFps
        '
        Me.TssFps.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Right
        Me.TssFps.Name = "TssFps"
        Me.TssFps.Size = New System.Drawing.Size(4, 17)
        Me.TssFps.ToolTipText = "Framerate der Webcam"
        Me.TssFps.Visible = False
        '
        'TssHintergrund
        '
        Me.TssHintergrund.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Right
        Me.TssHintergrund.Name = "TssHintergrund"
        Me.TssHintergrund.Size = New System.Drawing.Size(4, 17)
        Me.TssHintergrund.Visible = False
        '
        'TssTest
        '
        Me.TssTest.Name = "TssTest"
        Me.TssTest.Size = New System.Drawing.Size(0, 17)
        '
        'NPixel
        '
        Me.NPixel.ContextMenuStrip = Me.CmPixel
        Me.NPixel.DecimalPlaces = 2
        Me.NPixel.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.NPixel.InterceptArrowKeys = False
        Me.NPixel.Location = New System.Drawing.Point(239, 52)
        Me.NPixel.Maximum = New Decimal(New Integer() {20, 0, 0, 0})
        Me.NPixel.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NPixel.Name = "NPixel"
        Me.NPixel.Size = New System.Drawing.Size(45, 20)
        Me.NPixel.TabIndex = 12
        Me.ToolTip1.SetToolTip(Me.NPixel, "Pixelgröße (um)")
        Me.NPixel.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'CmPixel
        '
        Me.CmPixel.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CmPixel1, Me.CmPixel2, Me.CmPixel3})
        Me.CmPixel.Name = "CmBrennweite"
        Me.CmPixel.ShowImageMargin = False
        Me.CmPixel.Size = New System.Drawing.Size(73, 70)
        '
        'CmPixel1
        '
        Me.CmPixel1.Name = "CmPixel1"
        Me.CmPixel1.Size = New System.Drawing.Size(72, 22)
        Me.CmPixel1.Tag = "Action"
        Me.CmPixel1.Text = "5"
        '
        'CmPixel2
        '
        Me.CmPixel2.Name = "CmPixel2"
        Me.CmPixel2.Size = New System.Drawing.Size(72, 22)
        Me.CmPixel2.Text = "8"
        '
        'CmPixel3
        '
        Me.CmPixel3.Name = "CmPixel3"
        Me.CmPixel3.Size = New System.Drawing.Size(72, 22)
        Me.CmPixel3.Text = "10"
        '
        'NBrennweite
        '
        Me.NBrennweite.ContextMenuStrip = Me.CmBrennweite
        Me.NBrennweite.Increment = New Decimal(New Integer() {100, 0, 0, 0})
        Me.NBrennweite.InterceptArrowKeys = False
        Me.NBrennweite.Location = New System.Drawing.Point(83, 52)
        Me.NBrennweite.Maximum = New Decimal(New Integer() {5000, 0, 0, 0})
        Me.NBrennweite.Minimum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.NBrennweite.Name = "NBrennweite"
        Me.NBrennweite.Size = New System.Drawing.Size(54, 20)
        Me.NBrennweite.TabIndex = 13
        Me.NBrennweite.ThousandsSeparator = True
        Me.ToolTip1.SetToolTip(Me.NBrennweite, "Brennweite (mm)")
        Me.NBrennweite.Value = New Decimal(New Integer() {10, 0, 0, 0})
        '
        'CmBrennweite
        '
        Me.CmBrennweite.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Ts1200, Me.Ts500, Me.Ts300, Me.Ts200, Me.Ts135, Me.Ts50, Me.Ts35, Me.Ts24})
        Me.CmBrennweite.Name = "CmBrennweite"
        Me.CmBrennweite.ShowImageMargin = False
        Me.CmBrennweite.Size = New System.Drawing.Size(85, 180)
        '
        'Ts1200
        '
        Me.Ts1200.Name = "Ts1200"
        Me.Ts1200.Size = New System.Drawing.Size(84, 22)
        Me.Ts1200.Tag = "Action"
        Me.Ts1200.Text = "1200"
        '
        'Ts500
        '
        Me.Ts500.Name = "Ts500"
        Me.Ts500.Size = New System.Drawing.Size(84, 22)
        Me.Ts500.Text = "500"
        '
        'Ts300
        '
        Me.Ts300.Name = "Ts300"
        Me.Ts300.Size = New System.Drawing.Size(84, 22)
        Me.Ts300.Text = "300"
        '
        'Ts200
        '
        Me.Ts200.Name = "Ts200"
        Me.Ts200.Size = New System.Drawing.Size(84, 22)
        Me.Ts200.Text = "200"
        '
        'Ts135
        '
        Me.Ts135.Name = "Ts135"
        Me.Ts135.Size = New System.Drawing.Size(84, 22)
        Me.Ts135.Text = "135"
        '
        'Ts50
        '
        Me.Ts50.Name = "Ts50"
        Me.Ts50.Size = New System.Drawing.Size(84, 22)
        Me.Ts50.Text = "50"
        '
        'Ts35
        '
        Me.Ts35.Name = "Ts35"
        Me.Ts35.Size = New System.Drawing.Size(84, 22)
        Me.Ts35.Text = "35"
        '
        'Ts24
        '
        Me.Ts24.Name = "Ts24"
        Me.Ts24.Size = New System.Drawing.Size(84, 22)
        Me.Ts24.Text = "24"
        '
        'LBrennweite
        '
        Me.LBrennweite.AutoSize = True
        Me.LBrennweite.Location = New System.Drawing.Point(0, 54)
        Me.LBrennweite.Name = "LBrennweite"
        Me.LBrennweite.Size = New System.Drawing.Size(60, 13)
        Me.LBrennweite.TabIndex = 14
        Me.LBrennweite.Text = "Brennweite"
        Me.ToolTip1.SetToolTip(Me.LBrennweite, "Brennweite")
        '
        'NDeklination
        '
        Me.NDeklination.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.NDeklination.Location = New System.Drawing.Point(391, 52)
        Me.NDeklination.Maximum = New Decimal(New Integer() {89, 0, 0, 0})
        Me.NDeklination.Minimum = New Decimal(New Integer() {89, 0, 0, -2147483648})
        Me.NDeklination.Name = "NDeklination"
        Me.NDeklination.Size = New System.Drawing.Size(44, 20)
        Me.NDeklination.TabIndex = 17
        Me.ToolTip1.SetToolTip(Me.NDeklination, "Deklination zur Berechnung der Impulsdauer von Bewegungen")
        '
        'OpenFileDialog
        '
        Me.OpenFileDialog.Filter = "Pictures|*.jpg; *.png; *.bmp; *.tif; *.tiff;*.pef; *.crw;*.cr2;*.nef|Graphics|*.j" & _
            "pg; *.png; *.bmp; *.tif; *.tiff|RAW|*.pef; *.crw;*.cr2;*.nef"
        '
        'FileSystemWatcher
        '
        Me.FileSystemWatcher.EnableRaisingEvents = True
        Me.FileSystemWatcher.NotifyFilter = System.IO.NotifyFilters.LastWrite
        Me.FileSystemWatcher.SynchronizingObject = Me
        '
        'FolderBrowserDialog
        '
        Me.FolderBrowserDialog.ShowNewFolderButton = False
        '
        'OpenFileDialogDark
        '
        Me.OpenFileDialogDark.Filter = "Grafik|*.jpg; *.png; *.bmp;*.tif; *.tiff"
        Me.OpenFileDialogDark.Title = "Dunkelbild Laden"
        '
        'PrDcraw
        '
        Me.PrDcraw.EnableRaisingEvents = True
        Me.PrDcraw.StartInfo.Arguments = "C:\M13.PEF"
        Me.PrDcraw.StartInfo.Domain = ""
        Me.PrDcraw.StartInfo.ErrorDialog = True
        Me.PrDcraw.StartInfo.FileName = "C:\Eigene Dateien\Temp\dcraw.exe"
        Me.PrDcraw.StartInfo.LoadUserProfile = False
        Me.PrDcraw.StartInfo.Password = Nothing
        Me.PrDcraw.StartInfo.StandardErrorEncoding = Nothing
        Me.PrDcraw.StartInfo.StandardOutputEncoding = Nothing
        Me.PrDcraw.StartInfo.UserName = ""
        Me.PrDcraw.StartInfo.WindowStyle = System.Diagnostics.ProcessWindowStyle.Hidden
        Me.PrDcraw.SynchronizingObject = Me
        '
        'PrDslr
        '
        Me.PrDslr.EnableRaisingEvents = True
        Me.PrDslr.StartInfo.Domain = ""
        Me.PrDslr.StartInfo.LoadUserProfile = False
        Me.PrDslr.StartInfo.Password = Nothing
        Me.PrDslr.StartInfo.StandardErrorEncoding = Nothing
        Me.PrDslr.StartInfo.StandardOutputEncoding = Nothing
        Me.PrDslr.StartInfo.UserName = ""
        Me.PrDslr.SynchronizingObject = Me
        '
        'PrWebcam
        '
        Me.PrWebcam.EnableRaisingEvents = True
        Me.PrWebcam.StartInfo.Domain = ""
        Me.PrWebcam.StartInfo.LoadUserProfile = False
        Me.PrWebcam.StartInfo.Password = Nothing
        Me.PrWebcam.StartInfo.StandardErrorEncoding = Nothing
        Me.PrWebcam.StartInfo.StandardOutputEncoding = Nothing
        Me.PrWebcam.StartInfo.UserName = ""
        Me.PrWebcam.SynchronizingObject = Me
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BWebcam, Me.ToolStripSeparator1, Me.BSuchen, Me.BSuchenBeenden, Me.ToolStripSeparator2, Me.BGetPrevPic, Me.BGetNextPic, Me.BZoom, Me.BFadenkreuz, Me.BFokushilfe, Me.ToolStripSeparator3, Me.BVideoquelle, Me.BDark, Me.ToolStripSeparator6, Me.BBarlow})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 24)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(660, 25)
        Me.ToolStrip1.TabIndex = 1
        '
        'BWebcam
        '
        Me.BWebcam.CheckOnClick = True
        Me.BWebcam.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BWebcam.Image = CType(resources.GetObject("BWebcam.Image"), System.Drawing.Image)
        Me.BWebcam.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.BWebcam.Name = "BWebcam"
        Me.BWebcam.Size = New System.Drawing.Size(23, 22)
        Me.BWebcam.Text = "Webcam"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'BSuchen
        '
        Me.BSuchen.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BSuchen.Image = My.Resources.Resources.Suche5
        Me.BSuchen.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.BSuchen.Name = "BSuchen"
        Me.BSuchen.Size = New System.Drawing.Size(23, 22)
        Me.BSuchen.Tag = "Suche"
        Me.BSuchen.Text = "Suche"
        '
        'BSuchenBeenden
        '
        Me.BSuchenBeenden.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BSuchenBeenden.Image = My.Resources.Resources.Suche0
        Me.BSuchenBeenden.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.BSuchenBeenden.Name = "BSuchenBeenden"
        Me.BSuchenBeenden.Size = New System.Drawing.Size(23, 22)
        Me.BSuchenBeenden.Text = "Suche beenden"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'BGetPrevPic
        '
        Me.BGetPrevPic.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BGetPrevPic.Image = My.Resources.Resources.pagination_1_previous
        Me.BGetPrevPic.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.BGetPrevPic.Name = "BGetPrevPic"
        Me.BGetPrevPic.Size = New System.Drawing.Size(23, 22)
        Me.BGetPrevPic.Text = "<"
        Me.BGetPrevPic.ToolTipText = "Vorheriges Bild"
        '
        'BGetNextPic
        '
        Me.BGetNextPic.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BGetNextPic.Image = My.Resources.Resources.pagination_1_next
        Me.BGetNextPic.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.BGetNextPic.Name = "BGetNextPic"
        Me.BGetNextPic.Size = New System.Drawing.Size(23, 22)
        Me.BGetNextPic.Text = ">"
        Me.BGetNextPic.ToolTipText = "Nächstes Bild"
        '
        'BZoom
        '
        Me.BZoom.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.BZoom.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BZoom025, Me.BZoom050, Me.BZoom100, Me.BZoom200, Me.BZoom400})
        Me.BZoom.Image = CType(resources.GetObject("BZoom.Image"), System.Drawing.Image)
        Me.BZoom.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.BZoom.Name = "BZoom"
        Me.BZoom.Size = New System.Drawing.Size(49, 22)
        Me.BZoom.Text = "100%"
        Me.BZoom.ToolTipText = "Zoom"
        '
        'BZoom025
        '
        Me.BZoom025.CheckOnClick = True
        Me.BZoom025.Name = "BZoom025"
        Me.BZoom025.Size = New System.Drawing.Size(114, 22)
        Me.BZoom025.Text = "25%"
        '
        'BZoom050
        '
        Me.BZoom050.CheckOnClick = True
        Me.BZoom050.Name = "BZoom050"
        Me.BZoom050.Size = New System.Drawing.Size(114, 22)
        Me.BZoom050.Text = "50%"
        '
        'BZoom100
        '
        Me.BZoom100.Checked = True
        Me.BZoom100.CheckOnClick = True
        Me.BZoom100.CheckState = System.Windows.Forms.CheckState.Checked
        Me.BZoom100.Name = "BZoom100"
        Me.BZoom100.Size = New System.Drawing.Size(114, 22)
        Me.BZoom100.Tag = "1"
        Me.BZoom100.Text = "100%"
        '
        'BZoom200
        '
        Me.BZoom200.CheckOnClick = True
        Me.BZoom200.Name = "BZoom200"
        Me.BZoom200.Size = New System.Drawing.Size(114, 22)
        Me.BZoom200.Tag = "2"
        Me.BZoom200.Text = "200%"
        '
        'BZoom400
        '
        Me.BZoom400.CheckOnClick = True
        Me.BZoom400.Name = "BZoom400"
        Me.BZoom400.Size = New System.Drawing.Size(114, 22)
        Me.BZoom400.Text = "400%"
        '
        'BFadenkreuz
        '
        Me.BFadenkreuz.Checked = True
        Me.BFadenkreuz.CheckOnClick = True
        Me.BFadenkreuz.CheckState = System.Windows.Forms.CheckState.Checked
        Me.BFadenkreuz.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BFadenkreuz.Image = My.Resources.Resources.Fadenkreuz
        Me.BFadenkreuz.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.BFadenkreuz.Name = "BFadenkreuz"
        Me.BFadenkreuz.Size = New System.Drawing.Size(23, 22)
        Me.BFadenkreuz.Text = "Fadenkreuz"
        '
        'BFokushilfe
        '
        Me.BFokushilfe.CheckOnClick = True
        Me.BFokushilfe.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BFokushilfe.Image = My.Resources.Resources.magnifier
        Me.BFokushilfe.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.BFokushilfe.Name = "BFokushilfe"
        Me.BFokushilfe.Size = New System.Drawing.Size(23, 22)
        Me.BFokushilfe.Text = "Fokushilfe"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'BVideoquelle
        '
        Me.BVideoquelle.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.BVideoquelle.Enabled = False
        Me.BVideoquelle.Image = CType(resources.GetObject("BVideoquelle.Image"), System.Drawing.Image)
        Me.BVideoquelle.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.BVideoquelle.Name = "BVideoquelle"
        Me.BVideoquelle.Size = New System.Drawing.Size(60, 22)
        Me.BVideoquelle.Text = "Belichtung"
        Me.BVideoquelle.ToolTipText = "Webcam Belichtungszeit und Verstärkung"
        '
        'BDark
        '
        Me.BDark.CheckOnClick = True
        Me.BDark.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BDark.Enabled = False
        Me.BDark.Image = My.Resources.Resources.Dark2
        Me.BDark.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.BDark.Name = "BDark"
        Me.BDark.Size = New System.Drawing.Size(23, 22)
        Me.BDark.Text = "Dunkelbild"
        Me.BDark.ToolTipText = "Aktuelles Bild als Dunkelbild verwenden"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(6, 25)
        '
        'BBarlow
        '
        Me.BBarlow.CheckOnClick = True
        Me.BBarlow.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.BBarlow.Image = CType(resources.GetObject("BBarlow.Image"), System.Drawing.Image)
        Me.BBarlow.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.BBarlow.Name = "BBarlow"
        Me.BBarlow.Size = New System.Drawing.Size(43, 22)
        Me.BBarlow.Text = "Barlow"
        '
        'SaveFileDialog
        '
        Me.SaveFileDialog.Filter = "Jpeg|*.jpg|Bitmap|*.bmp|Tiff|*.tif|Png|*.png"
        Me.SaveFileDialog.FilterIndex = 2
        Me.SaveFileDialog.Title = "Vorschau speichern"
        '
        'TimerDiaNavigation
        '
        Me.TimerDiaNavigation.Interval = 60000
        Me.TimerDiaNavigation.Tag = "Nur nach Ablauf des Intervals kommt Sicherheitsabfrage für Navigation"
        '
        'TimerLzbBel
        '
        Me.TimerLzbBel.Interval = 5000
        Me.TimerLzbBel.Tag = "Belichtungszeit"
        '
        'TimerLzbPulse
        '
        Me.TimerLzbPulse.Interval = 50
        Me.TimerLzbPulse.Tag = "Impulsdauer für Langzeitbelichtung"
        '
        'TimerLzbCountdown
        '
        Me.TimerLzbCountdown.Interval = 1000
        '
        'TimerLzbWait
        '
        Me.TimerLzbWait.Interval = 3000
        Me.TimerLzbWait.Tag = "Pause für Guiding zwischen Aufnahmen"
        '
        'TimerCapture
        '
        Me.TimerCapture.Interval = 1000
        '
        'TimerScroll
        '
        Me.TimerScroll.Interval = 250
        Me.TimerScroll.Tag = "Dauer Maustastendruck, bis auf Scoll umschaltet"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(160, 54)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(56, 13)
        Me.Label2.TabIndex = 15
        Me.Label2.Text = "Pixelgröße"
        '
        'TimerCanon
        '
        Me.TimerCanon.Interval = 2000
        '
        'TimerDslrGuideRausch
        '
        Me.TimerDslrGuideRausch.Interval = 1000
        Me.TimerDslrGuideRausch.Tag = "DSLR Guiding 1 sec nach Beginn Rauschunterdrückung"
        '
        'PrExiftoolWrite
        '
        Me.PrExiftoolWrite.EnableRaisingEvents = True
        Me.PrExiftoolWrite.StartInfo.Domain = ""
        Me.PrExiftoolWrite.StartInfo.LoadUserProfile = False
        Me.PrExiftoolWrite.StartInfo.Password = Nothing
        Me.PrExiftoolWrite.StartInfo.StandardErrorEncoding = Nothing
        Me.PrExiftoolWrite.StartInfo.StandardOutputEncoding = Nothing
        Me.PrExiftoolWrite.StartInfo.UserName = ""
        Me.PrExiftoolWrite.StartInfo.WindowStyle = System.Diagnostics.ProcessWindowStyle.Hidden
        Me.PrExiftoolWrite.SynchronizingObject = Me
        '
        'TimerDrift
        '
        Me.TimerDrift.Interval = 4000
        Me.TimerDrift.Tag = "Timer für Leitrohrdrift-Ausgleich"
        '
        'LbDeklination
        '
        Me.LbDeklination.AutoSize = True
        Me.LbDeklination.Location = New System.Drawing.Point(314, 54)
        Me.LbDeklination.Name = "LbDeklination"
        Me.LbDeklination.Size = New System.Drawing.Size(60, 13)
        Me.LbDeklination.TabIndex = 16
        Me.LbDeklination.Text = "Deklination"
        '
        'FormWebcam
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(660, 598)
        Me.Controls.Add(Me.NDeklination)
        Me.Controls.Add(Me.LbDeklination)
        Me.Controls.Add(Me.LBrennweite)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.NPixel)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.NBrennweite)
        Me.Controls.Add(Me.PWebcam)
        Me.Controls.Add(Me.PbPreview)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MainMenuStrip = Me.MenuStrip1
        Me.MaximizeBox = False
        Me.Name = "FormWebcam"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.Text = "Kamera 1"
        Me.PWebcam.ResumeLayout(False)
        CType(Me.PbWebcam, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbPreview, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        CType(Me.NPixel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.CmPixel.ResumeLayout(False)
        CType(Me.NBrennweite, System.ComponentModel.ISupportInitialize).EndInit()
        Me.CmBrennweite.ResumeLayout(False)
        CType(Me.NDeklination, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FileSystemWatcher, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
