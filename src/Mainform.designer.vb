Partial Class Mainform
    Inherits System.Windows.Forms.Form

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Mainform))
        Me.MenuStrip = New System.Windows.Forms.MenuStrip
        Me.DateiToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.NeuToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ÖffnenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SpeichernToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SpeichernunterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.DruckenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.TS1 = New System.Windows.Forms.ToolStripSeparator
        Me.MEigenschaften = New System.Windows.Forms.ToolStripMenuItem
        Me.BeendenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.MBearbeiten = New System.Windows.Forms.ToolStripMenuItem
        Me.MLetzteAusrichtungRück = New System.Windows.Forms.ToolStripMenuItem
        Me.MAnschlag = New System.Windows.Forms.ToolStripMenuItem
        Me.TS_Verbinden = New System.Windows.Forms.ToolStripMenuItem
        Me.TS_Trennen = New System.Windows.Forms.ToolStripMenuItem
        Me.MPec = New System.Windows.Forms.ToolStripMenuItem
        Me.MPecAktiv = New System.Windows.Forms.ToolStripMenuItem
        Me.MPecTraining = New System.Windows.Forms.ToolStripMenuItem
        Me.MPecStopp = New System.Windows.Forms.ToolStripMenuItem
        Me.MPecVerbessern = New System.Windows.Forms.ToolStripMenuItem
        Me.MPecNeu = New System.Windows.Forms.ToolStripMenuItem
        Me.MPecPaddleStatus = New System.Windows.Forms.ToolStripMenuItem
        Me.MPecLog = New System.Windows.Forms.ToolStripMenuItem
        Me.MParken = New System.Windows.Forms.ToolStripMenuItem
        Me.MAnzeige = New System.Windows.Forms.ToolStripMenuItem
        Me.M_Notiz = New System.Windows.Forms.ToolStripMenuItem
        Me.MPlanetarium = New System.Windows.Forms.ToolStripMenuItem
        Me.MSkyMap = New System.Windows.Forms.ToolStripMenuItem
        Me.MWebcam = New System.Windows.Forms.ToolStripMenuItem
        Me.MKamera2 = New System.Windows.Forms.ToolStripMenuItem
        Me.MLog = New System.Windows.Forms.ToolStripMenuItem
        Me.ExtrasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.OptionenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.mSettingsSave = New System.Windows.Forms.ToolStripMenuItem
        Me.mSettingsLoad = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.MNeueVersion = New System.Windows.Forms.ToolStripMenuItem
        Me.mPortMonitor = New System.Windows.Forms.ToolStripMenuItem
        Me.HilfeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.InhaltToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.mForum = New System.Windows.Forms.ToolStripMenuItem
        Me.toolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator
        Me.InfoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.B_FocusIn = New System.Windows.Forms.Button
        Me.B_FocusOut = New System.Windows.Forms.Button
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip
        Me.LLzbCountdown = New System.Windows.Forms.ToolStripStatusLabel
        Me.TSS_Message = New System.Windows.Forms.ToolStripStatusLabel
        Me.TSS_ITime = New System.Windows.Forms.ToolStripStatusLabel
        Me.TssRa = New System.Windows.Forms.ToolStripStatusLabel
        Me.TssDec = New System.Windows.Forms.ToolStripStatusLabel
        Me.TSS_Synchro = New System.Windows.Forms.ToolStripStatusLabel
        Me.B_FocusStop = New System.Windows.Forms.Button
        Me.TB_FocuspositionMM = New System.Windows.Forms.TextBox
        Me.PB_Focusposition = New System.Windows.Forms.ProgressBar
        Me.TB_Focusposition = New System.Windows.Forms.TextBox
        Me.GB_FokusImpuls = New System.Windows.Forms.GroupBox
        Me.N_Focustime = New System.Windows.Forms.NumericUpDown
        Me.CmFocusTime = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.CmFocusTime64 = New System.Windows.Forms.ToolStripMenuItem
        Me.CmFocusTime128 = New System.Windows.Forms.ToolStripMenuItem
        Me.CmFocusTime256 = New System.Windows.Forms.ToolStripMenuItem
        Me.CmFocusTime512 = New System.Windows.Forms.ToolStripMenuItem
        Me.CmFocusTime1024 = New System.Windows.Forms.ToolStripMenuItem
        Me.CmFocusTime2048 = New System.Windows.Forms.ToolStripMenuItem
        Me.CmFocusTime4096 = New System.Windows.Forms.ToolStripMenuItem
        Me.B_Fplus = New System.Windows.Forms.Button
        Me.B_Fminus = New System.Windows.Forms.Button
        Me.Label15 = New System.Windows.Forms.Label
        Me.UmrechnungsTip = New System.Windows.Forms.Label
        Me.PanelFocus = New System.Windows.Forms.Panel
        Me.GB_Position = New System.Windows.Forms.GroupBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.B_FocusSave = New System.Windows.Forms.Button
        Me.B_FocusSaveAs = New System.Windows.Forms.Button
        Me.B_Speed = New System.Windows.Forms.Button
        Me.L_Speedtext = New System.Windows.Forms.Label
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.B_UmdrehungRaus = New System.Windows.Forms.Button
        Me.B_UmdrehungRein = New System.Windows.Forms.Button
        Me.TB_NewSpeed = New System.Windows.Forms.TextBox
        Me.B_Cancel = New System.Windows.Forms.Button
        Me.Label4 = New System.Windows.Forms.Label
        Me.ToolStripContainer1 = New System.Windows.Forms.ToolStripContainer
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip
        Me.TSB_Neu = New System.Windows.Forms.ToolStripButton
        Me.ÖffnenToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.SpeichernToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.toolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator
        Me.BVerbinden = New System.Windows.Forms.ToolStripButton
        Me.TSB_Anschlag = New System.Windows.Forms.ToolStripButton
        Me.BLetzte = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.TSB_Notiz = New System.Windows.Forms.ToolStripButton
        Me.BLog = New System.Windows.Forms.ToolStripButton
        Me.BWebcam = New System.Windows.Forms.ToolStripButton
        Me.BPlanetarium = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator
        Me.BUpdateCheck = New System.Windows.Forms.ToolStripButton
        Me.HilfeToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.LV_Fokuspunkte = New System.Windows.Forms.ListView
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader3 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader4 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader5 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader6 = New System.Windows.Forms.ColumnHeader
        Me.ContextMenuFokuspunkte = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.CmSyncFocus = New System.Windows.Forms.ToolStripMenuItem
        Me.CmGoFocus = New System.Windows.Forms.ToolStripMenuItem
        Me.CmSelect = New System.Windows.Forms.ToolStripMenuItem
        Me.OpenFileDialog = New System.Windows.Forms.OpenFileDialog
        Me.SaveFileDialog = New System.Windows.Forms.SaveFileDialog
        Me.TimerFocus = New System.Timers.Timer
        Me.TimerFocusProgress = New System.Windows.Forms.Timer(Me.components)
        Me.Tabstrip = New System.Windows.Forms.TabControl
        Me.Focuspoints = New System.Windows.Forms.TabPage
        Me.B_GoFocusStop = New System.Windows.Forms.Button
        Me.B_SyncFocus = New System.Windows.Forms.Button
        Me.B_GoFocus = New System.Windows.Forms.Button
        Me.TP_Focus = New System.Windows.Forms.TabPage
        Me.GB_Focus = New System.Windows.Forms.Panel
        Me.Gb_Guide = New System.Windows.Forms.GroupBox
        Me.CBDrehung = New System.Windows.Forms.CheckBox
        Me.CB_Aufrecht = New System.Windows.Forms.CheckBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.CB_Trackspeed = New System.Windows.Forms.ComboBox
        Me.CbIntelly = New System.Windows.Forms.CheckBox
        Me.N_GuideWidth = New System.Windows.Forms.NumericUpDown
        Me.CmGuideWidth = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.CmGuideWidth8 = New System.Windows.Forms.ToolStripMenuItem
        Me.CmGuideWidth16 = New System.Windows.Forms.ToolStripMenuItem
        Me.CmGuideWidth32 = New System.Windows.Forms.ToolStripMenuItem
        Me.CmGuideWidth64 = New System.Windows.Forms.ToolStripMenuItem
        Me.CmGuideWidth128 = New System.Windows.Forms.ToolStripMenuItem
        Me.CmGuideWidth256 = New System.Windows.Forms.ToolStripMenuItem
        Me.CmGuideWidth512 = New System.Windows.Forms.ToolStripMenuItem
        Me.CmGuideWidth1024 = New System.Windows.Forms.ToolStripMenuItem
        Me.CmGuideWidth2048 = New System.Windows.Forms.ToolStripMenuItem
        Me.CmGuideWidth4096 = New System.Windows.Forms.ToolStripMenuItem
        Me.Label14 = New System.Windows.Forms.Label
        Me.N_GuidePulse = New System.Windows.Forms.NumericUpDown
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.CB_GuideSpeed = New System.Windows.Forms.ComboBox
        Me.CB_EW = New System.Windows.Forms.CheckBox
        Me.B_E = New System.Windows.Forms.Button
        Me.B_GuideStop = New System.Windows.Forms.Button
        Me.B_S = New System.Windows.Forms.Button
        Me.B_W = New System.Windows.Forms.Button
        Me.B_N = New System.Windows.Forms.Button
        Me.PanelGuide = New System.Windows.Forms.Panel
        Me.TpAufnahme = New System.Windows.Forms.TabPage
        Me.GbPano = New System.Windows.Forms.GroupBox
        Me.CbPanoStartPos = New System.Windows.Forms.ComboBox
        Me.Label32 = New System.Windows.Forms.Label
        Me.Label26 = New System.Windows.Forms.Label
        Me.Label25 = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.NPanoOverlap = New System.Windows.Forms.NumericUpDown
        Me.CbPano = New System.Windows.Forms.ComboBox
        Me.NPanoCount = New System.Windows.Forms.NumericUpDown
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.TbVrecName = New System.Windows.Forms.TextBox
        Me.BVrecExplore = New System.Windows.Forms.Button
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.TbVrecFolder = New System.Windows.Forms.TextBox
        Me.BVrecFolder = New System.Windows.Forms.Button
        Me.GbVRecVideos = New System.Windows.Forms.GroupBox
        Me.BVRecVidStart = New System.Windows.Forms.Button
        Me.Label11 = New System.Windows.Forms.Label
        Me.NVRecNrFrame = New System.Windows.Forms.NumericUpDown
        Me.CmVRecNrFrame = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.TsVRecNrFrame100 = New System.Windows.Forms.ToolStripMenuItem
        Me.TsVRecNrFrame200 = New System.Windows.Forms.ToolStripMenuItem
        Me.TsVRecNrFrame300 = New System.Windows.Forms.ToolStripMenuItem
        Me.TsVRecNrFrame500 = New System.Windows.Forms.ToolStripMenuItem
        Me.TsVRecNrFrame1000 = New System.Windows.Forms.ToolStripMenuItem
        Me.TsVRecNrFrame2000 = New System.Windows.Forms.ToolStripMenuItem
        Me.TsVRecNrFrame4500 = New System.Windows.Forms.ToolStripMenuItem
        Me.NVRecNrVid = New System.Windows.Forms.NumericUpDown
        Me.Label8 = New System.Windows.Forms.Label
        Me.GbVRecPics = New System.Windows.Forms.GroupBox
        Me.LSec = New System.Windows.Forms.Label
        Me.NLzbTime = New System.Windows.Forms.NumericUpDown
        Me.CmLzbTime = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.Ts01 = New System.Windows.Forms.ToolStripMenuItem
        Me.Ts2 = New System.Windows.Forms.ToolStripMenuItem
        Me.Ts5 = New System.Windows.Forms.ToolStripMenuItem
        Me.Ts10 = New System.Windows.Forms.ToolStripMenuItem
        Me.Ts20 = New System.Windows.Forms.ToolStripMenuItem
        Me.Ts30 = New System.Windows.Forms.ToolStripMenuItem
        Me.Ts60 = New System.Windows.Forms.ToolStripMenuItem
        Me.BVrecPicStart = New System.Windows.Forms.Button
        Me.CbVrecExt = New System.Windows.Forms.ComboBox
        Me.CbLzb = New System.Windows.Forms.CheckBox
        Me.NVrecNrPic = New System.Windows.Forms.NumericUpDown
        Me.CmVrecNrPic = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.TsVrecNrPic1 = New System.Windows.Forms.ToolStripMenuItem
        Me.TsVrecNrPic10 = New System.Windows.Forms.ToolStripMenuItem
        Me.TsVrecNrPic20 = New System.Windows.Forms.ToolStripMenuItem
        Me.TsVrecNrPic50 = New System.Windows.Forms.ToolStripMenuItem
        Me.TsVrecNrPic100 = New System.Windows.Forms.ToolStripMenuItem
        Me.TsVrecNrPic200 = New System.Windows.Forms.ToolStripMenuItem
        Me.TsVrecNrPic500 = New System.Windows.Forms.ToolStripMenuItem
        Me.TsVrecNrPic1000 = New System.Windows.Forms.ToolStripMenuItem
        Me.Label6 = New System.Windows.Forms.Label
        Me.TPDslr = New System.Windows.Forms.TabPage
        Me.LbFocus = New System.Windows.Forms.Label
        Me.GbDslrSerie = New System.Windows.Forms.GroupBox
        Me.TbExifTitel = New System.Windows.Forms.TextBox
        Me.LbExifTitel = New System.Windows.Forms.Label
        Me.CbDslr = New System.Windows.Forms.ComboBox
        Me.LbDslrShow = New System.Windows.Forms.Label
        Me.TbDslrTotal = New System.Windows.Forms.TextBox
        Me.Label31 = New System.Windows.Forms.Label
        Me.Label30 = New System.Windows.Forms.Label
        Me.TbDslrGbZeit = New System.Windows.Forms.TextBox
        Me.NDslrTime = New System.Windows.Forms.NumericUpDown
        Me.CmDslrTime = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.TsDslrTime1 = New System.Windows.Forms.ToolStripMenuItem
        Me.TsDslrTime5 = New System.Windows.Forms.ToolStripMenuItem
        Me.TsDslrTime15 = New System.Windows.Forms.ToolStripMenuItem
        Me.TsDslrTime30 = New System.Windows.Forms.ToolStripMenuItem
        Me.TsDslrTime60 = New System.Windows.Forms.ToolStripMenuItem
        Me.TsDslrTime90 = New System.Windows.Forms.ToolStripMenuItem
        Me.TsDslrTime120 = New System.Windows.Forms.ToolStripMenuItem
        Me.TsDslrTime180 = New System.Windows.Forms.ToolStripMenuItem
        Me.TsDslrTime240 = New System.Windows.Forms.ToolStripMenuItem
        Me.TsDslrTime480 = New System.Windows.Forms.ToolStripMenuItem
        Me.BDslrSerieStart = New System.Windows.Forms.Button
        Me.Label27 = New System.Windows.Forms.Label
        Me.NDslrSaveTime = New System.Windows.Forms.NumericUpDown
        Me.CmDslrSaveTime = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.CmDslrSaveTime5 = New System.Windows.Forms.ToolStripMenuItem
        Me.CmDslrSaveTime10 = New System.Windows.Forms.ToolStripMenuItem
        Me.CmDslrSaveTime20 = New System.Windows.Forms.ToolStripMenuItem
        Me.CmDslrSaveTime30 = New System.Windows.Forms.ToolStripMenuItem
        Me.CmDslrSaveTime60 = New System.Windows.Forms.ToolStripMenuItem
        Me.NDslrPic = New System.Windows.Forms.NumericUpDown
        Me.CmDslrPic = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.CmDslrPic1 = New System.Windows.Forms.ToolStripMenuItem
        Me.CmDslrPic5 = New System.Windows.Forms.ToolStripMenuItem
        Me.CmDslrPic10 = New System.Windows.Forms.ToolStripMenuItem
        Me.CmDslrPic20 = New System.Windows.Forms.ToolStripMenuItem
        Me.CmDslrPic50 = New System.Windows.Forms.ToolStripMenuItem
        Me.CmDslrPic100 = New System.Windows.Forms.ToolStripMenuItem
        Me.CmDslrPic200 = New System.Windows.Forms.ToolStripMenuItem
        Me.Label29 = New System.Windows.Forms.Label
        Me.Label28 = New System.Windows.Forms.Label
        Me.CbDslrRausch = New System.Windows.Forms.CheckBox
        Me.CbDslrSpiegel = New System.Windows.Forms.CheckBox
        Me.TPGuide = New System.Windows.Forms.TabPage
        Me.Label20 = New System.Windows.Forms.Label
        Me.lbAbwDe = New System.Windows.Forms.Label
        Me.lbAbwRa = New System.Windows.Forms.Label
        Me.LbAbweichung = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.lbGuide = New System.Windows.Forms.Label
        Me.PbGuide = New System.Windows.Forms.PictureBox
        Me.GbGuiding = New System.Windows.Forms.GroupBox
        Me.NMitteln = New System.Windows.Forms.NumericUpDown
        Me.CmGuideNumPics = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.CmGuidenumPics1 = New System.Windows.Forms.ToolStripMenuItem
        Me.CmGuidenumPics2 = New System.Windows.Forms.ToolStripMenuItem
        Me.CmGuidenumPics5 = New System.Windows.Forms.ToolStripMenuItem
        Me.CmGuidenumPics10 = New System.Windows.Forms.ToolStripMenuItem
        Me.CmGuidenumPics15 = New System.Windows.Forms.ToolStripMenuItem
        Me.CmGuidenumPics20 = New System.Windows.Forms.ToolStripMenuItem
        Me.CmGuidenumPics30 = New System.Windows.Forms.ToolStripMenuItem
        Me.CmGuidenumPics45 = New System.Windows.Forms.ToolStripMenuItem
        Me.Label37 = New System.Windows.Forms.Label
        Me.NGuideNumPics = New System.Windows.Forms.NumericUpDown
        Me.CbGuideExact = New System.Windows.Forms.CheckBox
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.NGuideRadius = New System.Windows.Forms.NumericUpDown
        Me.CmGuideRadius = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.CmGuideRadius10 = New System.Windows.Forms.ToolStripMenuItem
        Me.CmGuideRadius20 = New System.Windows.Forms.ToolStripMenuItem
        Me.CmGuideRadius30 = New System.Windows.Forms.ToolStripMenuItem
        Me.CmGuideRadius40 = New System.Windows.Forms.ToolStripMenuItem
        Me.CmGuideRadius50 = New System.Windows.Forms.ToolStripMenuItem
        Me.CmGuideRadius60 = New System.Windows.Forms.ToolStripMenuItem
        Me.CmGuideRadius70 = New System.Windows.Forms.ToolStripMenuItem
        Me.CmGuideRadius80 = New System.Windows.Forms.ToolStripMenuItem
        Me.CmGuideRadius90 = New System.Windows.Forms.ToolStripMenuItem
        Me.Label36 = New System.Windows.Forms.Label
        Me.NDriftRa = New System.Windows.Forms.NumericUpDown
        Me.Label35 = New System.Windows.Forms.Label
        Me.Label34 = New System.Windows.Forms.Label
        Me.NGuideFactorDec = New System.Windows.Forms.NumericUpDown
        Me.NGuideFactorRa = New System.Windows.Forms.NumericUpDown
        Me.Label33 = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.NGuideTolDec = New System.Windows.Forms.NumericUpDown
        Me.NGuideTolRa = New System.Windows.Forms.NumericUpDown
        Me.Label10 = New System.Windows.Forms.Label
        Me.NGuideSkala = New System.Windows.Forms.NumericUpDown
        Me.Speed = New System.Windows.Forms.TabPage
        Me.N_Hub = New System.Windows.Forms.NumericUpDown
        Me.Label2 = New System.Windows.Forms.Label
        Me.TB_Speed = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.PC_Notiz = New System.Diagnostics.Process
        Me.PrSkyMap = New System.Diagnostics.Process
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.PB_Focus = New System.Windows.Forms.ProgressBar
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog
        Me.Printdocument1 = New System.Drawing.Printing.PrintDocument
        Me.SerialPortMont = New System.IO.Ports.SerialPort(Me.components)
        Me.TimerGuide = New System.Windows.Forms.Timer(Me.components)
        Me.TimerDeklination = New System.Windows.Forms.Timer(Me.components)
        Me.PrPlanetarium = New System.Diagnostics.Process
        Me.FolderBrowserDialog = New System.Windows.Forms.FolderBrowserDialog
        Me.PrExplore = New System.Diagnostics.Process
        Me.PrHelp = New System.Diagnostics.Process
        Me.TimerPecTraining = New System.Windows.Forms.Timer(Me.components)
        Me.TimerDslrTime = New System.Timers.Timer
        Me.TimerDslrRausch = New System.Timers.Timer
        Me.TimerDslrSave = New System.Timers.Timer
        Me.TimerDslrCountDown = New System.Windows.Forms.Timer(Me.components)
        Me.TimerMoonTrack = New System.Windows.Forms.Timer(Me.components)
        Me.TimerS = New System.Windows.Forms.Timer(Me.components)
        Me.TimerN = New System.Windows.Forms.Timer(Me.components)
        Me.TimerE = New System.Windows.Forms.Timer(Me.components)
        Me.TimerW = New System.Windows.Forms.Timer(Me.components)
        Me.TimerVersionCheck = New System.Windows.Forms.Timer(Me.components)
        Me.SerialPortDslr = New System.IO.Ports.SerialPort(Me.components)
        Me.SerialPortLzb = New System.IO.Ports.SerialPort(Me.components)
        Me.PrSupport = New System.Diagnostics.Process
        Me.MenuStrip.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.GB_FokusImpuls.SuspendLayout()
        CType(Me.N_Focustime, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.CmFocusTime.SuspendLayout()
        Me.GB_Position.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.ToolStripContainer1.TopToolStripPanel.SuspendLayout()
        Me.ToolStripContainer1.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.ContextMenuFokuspunkte.SuspendLayout()
        CType(Me.TimerFocus, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Tabstrip.SuspendLayout()
        Me.Focuspoints.SuspendLayout()
        Me.TP_Focus.SuspendLayout()
        Me.GB_Focus.SuspendLayout()
        Me.Gb_Guide.SuspendLayout()
        CType(Me.N_GuideWidth, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.CmGuideWidth.SuspendLayout()
        CType(Me.N_GuidePulse, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TpAufnahme.SuspendLayout()
        Me.GbPano.SuspendLayout()
        CType(Me.NPanoOverlap, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NPanoCount, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        Me.GbVRecVideos.SuspendLayout()
        CType(Me.NVRecNrFrame, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.CmVRecNrFrame.SuspendLayout()
        CType(Me.NVRecNrVid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GbVRecPics.SuspendLayout()
        CType(Me.NLzbTime, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.CmLzbTime.SuspendLayout()
        CType(Me.NVrecNrPic, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.CmVrecNrPic.SuspendLayout()
        Me.TPDslr.SuspendLayout()
        Me.GbDslrSerie.SuspendLayout()
        CType(Me.NDslrTime, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.CmDslrTime.SuspendLayout()
        CType(Me.NDslrSaveTime, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.CmDslrSaveTime.SuspendLayout()
        CType(Me.NDslrPic, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.CmDslrPic.SuspendLayout()
        Me.TPGuide.SuspendLayout()
        CType(Me.PbGuide, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GbGuiding.SuspendLayout()
        CType(Me.NMitteln, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.CmGuideNumPics.SuspendLayout()
        CType(Me.NGuideNumPics, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NGuideRadius, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.CmGuideRadius.SuspendLayout()
        CType(Me.NDriftRa, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NGuideFactorDec, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NGuideFactorRa, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NGuideTolDec, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NGuideTolRa, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NGuideSkala, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Speed.SuspendLayout()
        CType(Me.N_Hub, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TimerDslrTime, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TimerDslrRausch, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TimerDslrSave, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MenuStrip
        '
        Me.MenuStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DateiToolStripMenuItem, Me.MBearbeiten, Me.MAnzeige, Me.ExtrasToolStripMenuItem, Me.HilfeToolStripMenuItem})
        Me.MenuStrip.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip.Name = "MenuStrip"
        Me.MenuStrip.Size = New System.Drawing.Size(346, 24)
        Me.MenuStrip.TabIndex = 0
        '
        'DateiToolStripMenuItem
        '
        Me.DateiToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NeuToolStripMenuItem, Me.ÖffnenToolStripMenuItem, Me.SpeichernToolStripMenuItem, Me.SpeichernunterToolStripMenuItem, Me.DruckenToolStripMenuItem, Me.TS1, Me.MEigenschaften, Me.BeendenToolStripMenuItem})
        Me.DateiToolStripMenuItem.Name = "DateiToolStripMenuItem"
        Me.DateiToolStripMenuItem.Size = New System.Drawing.Size(56, 20)
        Me.DateiToolStripMenuItem.Text = "Okulare"
        '
        'NeuToolStripMenuItem
        '
        Me.NeuToolStripMenuItem.Image = My.Resources.Resources.documentnew
        Me.NeuToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.NeuToolStripMenuItem.Name = "NeuToolStripMenuItem"
        Me.NeuToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.N), System.Windows.Forms.Keys)
        Me.NeuToolStripMenuItem.Size = New System.Drawing.Size(173, 22)
        Me.NeuToolStripMenuItem.Text = "&Neu"
        '
        'ÖffnenToolStripMenuItem
        '
        Me.ÖffnenToolStripMenuItem.Image = My.Resources.Resources.documentopen
        Me.ÖffnenToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ÖffnenToolStripMenuItem.Name = "ÖffnenToolStripMenuItem"
        Me.ÖffnenToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.O), System.Windows.Forms.Keys)
        Me.ÖffnenToolStripMenuItem.Size = New System.Drawing.Size(173, 22)
        Me.ÖffnenToolStripMenuItem.Text = "Öffnen"
        '
        'SpeichernToolStripMenuItem
        '
        Me.SpeichernToolStripMenuItem.Image = CType(resources.GetObject("SpeichernToolStripMenuItem.Image"), System.Drawing.Image)
        Me.SpeichernToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.SpeichernToolStripMenuItem.Name = "SpeichernToolStripMenuItem"
        Me.SpeichernToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys)
        Me.SpeichernToolStripMenuItem.Size = New System.Drawing.Size(173, 22)
        Me.SpeichernToolStripMenuItem.Text = "&Speichern"
        '
        'SpeichernunterToolStripMenuItem
        '
        Me.SpeichernunterToolStripMenuItem.Name = "SpeichernunterToolStripMenuItem"
        Me.SpeichernunterToolStripMenuItem.Size = New System.Drawing.Size(173, 22)
        Me.SpeichernunterToolStripMenuItem.Text = "Speichern unter"
        '
        'DruckenToolStripMenuItem
        '
        Me.DruckenToolStripMenuItem.Image = CType(resources.GetObject("DruckenToolStripMenuItem.Image"), System.Drawing.Image)
        Me.DruckenToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.DruckenToolStripMenuItem.Name = "DruckenToolStripMenuItem"
        Me.DruckenToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.P), System.Windows.Forms.Keys)
        Me.DruckenToolStripMenuItem.Size = New System.Drawing.Size(173, 22)
        Me.DruckenToolStripMenuItem.Text = "Drucken"
        '
        'TS1
        '
        Me.TS1.BackColor = System.Drawing.SystemColors.Control
        Me.TS1.Name = "TS1"
        Me.TS1.Size = New System.Drawing.Size(170, 6)
        '
        'MEigenschaften
        '
        Me.MEigenschaften.Name = "MEigenschaften"
        Me.MEigenschaften.Size = New System.Drawing.Size(173, 22)
        Me.MEigenschaften.Text = "Eigenschaften"
        '
        'BeendenToolStripMenuItem
        '
        Me.BeendenToolStripMenuItem.Name = "BeendenToolStripMenuItem"
        Me.BeendenToolStripMenuItem.Size = New System.Drawing.Size(173, 22)
        Me.BeendenToolStripMenuItem.Text = "&Beenden"
        '
        'MBearbeiten
        '
        Me.MBearbeiten.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MLetzteAusrichtungRück, Me.MAnschlag, Me.TS_Verbinden, Me.TS_Trennen, Me.MPec, Me.MParken})
        Me.MBearbeiten.Name = "MBearbeiten"
        Me.MBearbeiten.Size = New System.Drawing.Size(71, 20)
        Me.MBearbeiten.Text = "&Bearbeiten"
        '
        'MLetzteAusrichtungRück
        '
        Me.MLetzteAusrichtungRück.Image = My.Resources.Resources.undog
        Me.MLetzteAusrichtungRück.Name = "MLetzteAusrichtungRück"
        Me.MLetzteAusrichtungRück.Size = New System.Drawing.Size(270, 22)
        Me.MLetzteAusrichtungRück.Text = "Letzte Ausrichtung rückgängig machen"
        '
        'MAnschlag
        '
        Me.MAnschlag.CheckOnClick = True
        Me.MAnschlag.Image = CType(resources.GetObject("MAnschlag.Image"), System.Drawing.Image)
        Me.MAnschlag.Name = "MAnschlag"
        Me.MAnschlag.Size = New System.Drawing.Size(270, 22)
        Me.MAnschlag.Text = "Anschlag"
        '
        'TS_Verbinden
        '
        Me.TS_Verbinden.Image = My.Resources.Resources.connect
        Me.TS_Verbinden.Name = "TS_Verbinden"
        Me.TS_Verbinden.Size = New System.Drawing.Size(270, 22)
        Me.TS_Verbinden.Text = "Verbinden"
        '
        'TS_Trennen
        '
        Me.TS_Trennen.Image = My.Resources.Resources.disconnect
        Me.TS_Trennen.Name = "TS_Trennen"
        Me.TS_Trennen.Size = New System.Drawing.Size(270, 22)
        Me.TS_Trennen.Text = "Trennen"
        '
        'MPec
        '
        Me.MPec.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MPecAktiv, Me.MPecTraining, Me.MPecPaddleStatus, Me.MPecLog})
        Me.MPec.Name = "MPec"
        Me.MPec.Size = New System.Drawing.Size(270, 22)
        Me.MPec.Text = "PEC"
        '
        'MPecAktiv
        '
        Me.MPecAktiv.Checked = True
        Me.MPecAktiv.CheckOnClick = True
        Me.MPecAktiv.CheckState = System.Windows.Forms.CheckState.Checked
        Me.MPecAktiv.Name = "MPecAktiv"
        Me.MPecAktiv.Size = New System.Drawing.Size(163, 22)
        Me.MPecAktiv.Text = "Aktiv"
        '
        'MPecTraining
        '
        Me.MPecTraining.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MPecStopp, Me.MPecVerbessern, Me.MPecNeu})
        Me.MPecTraining.Name = "MPecTraining"
        Me.MPecTraining.Size = New System.Drawing.Size(163, 22)
        Me.MPecTraining.Text = "Training"
        '
        'MPecStopp
        '
        Me.MPecStopp.Name = "MPecStopp"
        Me.MPecStopp.Size = New System.Drawing.Size(137, 22)
        Me.MPecStopp.Text = "Stopp"
        '
        'MPecVerbessern
        '
        Me.MPecVerbessern.CheckOnClick = True
        Me.MPecVerbessern.Name = "MPecVerbessern"
        Me.MPecVerbessern.Size = New System.Drawing.Size(137, 22)
        Me.MPecVerbessern.Text = "Fortsetzen"
        '
        'MPecNeu
        '
        Me.MPecNeu.CheckOnClick = True
        Me.MPecNeu.Name = "MPecNeu"
        Me.MPecNeu.Size = New System.Drawing.Size(137, 22)
        Me.MPecNeu.Text = "Neu"
        '
        'MPecPaddleStatus
        '
        Me.MPecPaddleStatus.Enabled = False
        Me.MPecPaddleStatus.Name = "MPecPaddleStatus"
        Me.MPecPaddleStatus.Size = New System.Drawing.Size(163, 22)
        Me.MPecPaddleStatus.Text = "Aktiv (Handbox)"
        '
        'MPecLog
        '
        Me.MPecLog.Name = "MPecLog"
        Me.MPecLog.Size = New System.Drawing.Size(163, 22)
        Me.MPecLog.Text = "Log"
        '
        'MParken
        '
        Me.MParken.Name = "MParken"
        Me.MParken.Size = New System.Drawing.Size(270, 22)
        Me.MParken.Text = "Parken"
        '
        'MAnzeige
        '
        Me.MAnzeige.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.M_Notiz, Me.MPlanetarium, Me.MSkyMap, Me.MWebcam, Me.MKamera2, Me.MLog})
        Me.MAnzeige.Name = "MAnzeige"
        Me.MAnzeige.Size = New System.Drawing.Size(57, 20)
        Me.MAnzeige.Text = "Anzeige"
        '
        'M_Notiz
        '
        Me.M_Notiz.CheckOnClick = True
        Me.M_Notiz.Image = CType(resources.GetObject("M_Notiz.Image"), System.Drawing.Image)
        Me.M_Notiz.Name = "M_Notiz"
        Me.M_Notiz.Size = New System.Drawing.Size(141, 22)
        Me.M_Notiz.Text = "Notiz"
        '
        'MPlanetarium
        '
        Me.MPlanetarium.CheckOnClick = True
        Me.MPlanetarium.Image = CType(resources.GetObject("MPlanetarium.Image"), System.Drawing.Image)
        Me.MPlanetarium.Name = "MPlanetarium"
        Me.MPlanetarium.Size = New System.Drawing.Size(141, 22)
        Me.MPlanetarium.Text = "Planetarium"
        '
        'MSkyMap
        '
        Me.MSkyMap.CheckOnClick = True
        Me.MSkyMap.Image = My.Resources.Resources.MSky_Map
        Me.MSkyMap.Name = "MSkyMap"
        Me.MSkyMap.Size = New System.Drawing.Size(141, 22)
        Me.MSkyMap.Text = "Sky-Map"
        '
        'MWebcam
        '
        Me.MWebcam.CheckOnClick = True
        Me.MWebcam.Image = CType(resources.GetObject("MWebcam.Image"), System.Drawing.Image)
        Me.MWebcam.Name = "MWebcam"
        Me.MWebcam.Size = New System.Drawing.Size(141, 22)
        Me.MWebcam.Text = "Vorschau 1"
        Me.MWebcam.ToolTipText = "Kameramonitor"
        '
        'MKamera2
        '
        Me.MKamera2.CheckOnClick = True
        Me.MKamera2.Image = CType(resources.GetObject("MKamera2.Image"), System.Drawing.Image)
        Me.MKamera2.Name = "MKamera2"
        Me.MKamera2.Size = New System.Drawing.Size(141, 22)
        Me.MKamera2.Text = "Vorschau 2"
        Me.MKamera2.ToolTipText = "Kameramonitor 2"
        '
        'MLog
        '
        Me.MLog.Image = My.Resources.Resources.addressbooknew
        Me.MLog.Name = "MLog"
        Me.MLog.Size = New System.Drawing.Size(141, 22)
        Me.MLog.Text = "Logbuch"
        '
        'ExtrasToolStripMenuItem
        '
        Me.ExtrasToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OptionenToolStripMenuItem, Me.mSettingsSave, Me.mSettingsLoad, Me.ToolStripSeparator1, Me.MNeueVersion, Me.mPortMonitor})
        Me.ExtrasToolStripMenuItem.Name = "ExtrasToolStripMenuItem"
        Me.ExtrasToolStripMenuItem.Size = New System.Drawing.Size(50, 20)
        Me.ExtrasToolStripMenuItem.Text = "E&xtras"
        '
        'OptionenToolStripMenuItem
        '
        Me.OptionenToolStripMenuItem.Image = My.Resources.Resources.settings
        Me.OptionenToolStripMenuItem.Name = "OptionenToolStripMenuItem"
        Me.OptionenToolStripMenuItem.Size = New System.Drawing.Size(217, 22)
        Me.OptionenToolStripMenuItem.Text = "Einstellungen ..."
        '
        'mSettingsSave
        '
        Me.mSettingsSave.Name = "mSettingsSave"
        Me.mSettingsSave.Size = New System.Drawing.Size(217, 22)
        Me.mSettingsSave.Text = "Einstellungen sichern ..."
        '
        'mSettingsLoad
        '
        Me.mSettingsLoad.Name = "mSettingsLoad"
        Me.mSettingsLoad.Size = New System.Drawing.Size(217, 22)
        Me.mSettingsLoad.Text = "Einstellungen laden ..."
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(214, 6)
        '
        'MNeueVersion
        '
        Me.MNeueVersion.Name = "MNeueVersion"
        Me.MNeueVersion.Size = New System.Drawing.Size(217, 22)
        Me.MNeueVersion.Text = "Auf neue Version prüfen ..."
        '
        'mPortMonitor
        '
        Me.mPortMonitor.Name = "mPortMonitor"
        Me.mPortMonitor.Size = New System.Drawing.Size(217, 22)
        Me.mPortMonitor.Text = "Technische Informationen"
        '
        'HilfeToolStripMenuItem
        '
        Me.HilfeToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.InhaltToolStripMenuItem, Me.mForum, Me.toolStripSeparator5, Me.InfoToolStripMenuItem})
        Me.HilfeToolStripMenuItem.Name = "HilfeToolStripMenuItem"
        Me.HilfeToolStripMenuItem.Size = New System.Drawing.Size(40, 20)
        Me.HilfeToolStripMenuItem.Text = "&Hilfe"
        '
        'InhaltToolStripMenuItem
        '
        Me.InhaltToolStripMenuItem.Name = "InhaltToolStripMenuItem"
        Me.InhaltToolStripMenuItem.Size = New System.Drawing.Size(157, 22)
        Me.InhaltToolStripMenuItem.Text = "I&nhalt"
        '
        'mForum
        '
        Me.mForum.Name = "mForum"
        Me.mForum.Size = New System.Drawing.Size(157, 22)
        Me.mForum.Text = "Support-Forum"
        '
        'toolStripSeparator5
        '
        Me.toolStripSeparator5.Name = "toolStripSeparator5"
        Me.toolStripSeparator5.Size = New System.Drawing.Size(154, 6)
        '
        'InfoToolStripMenuItem
        '
        Me.InfoToolStripMenuItem.Name = "InfoToolStripMenuItem"
        Me.InfoToolStripMenuItem.Size = New System.Drawing.Size(157, 22)
        Me.InfoToolStripMenuItem.Text = "Inf&o..."
        '
        'B_FocusIn
        '
        Me.B_FocusIn.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.B_FocusIn.Location = New System.Drawing.Point(11, 32)
        Me.B_FocusIn.Name = "B_FocusIn"
        Me.B_FocusIn.Size = New System.Drawing.Size(40, 35)
        Me.B_FocusIn.TabIndex = 2
        Me.B_FocusIn.Text = "<"
        Me.ToolTip1.SetToolTip(Me.B_FocusIn, "Auszug rein / Stopp - Pfeil links")
        Me.B_FocusIn.UseVisualStyleBackColor = True
        '
        'B_FocusOut
        '
        Me.B_FocusOut.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.B_FocusOut.Location = New System.Drawing.Point(111, 32)
        Me.B_FocusOut.Name = "B_FocusOut"
        Me.B_FocusOut.Size = New System.Drawing.Size(40, 35)
        Me.B_FocusOut.TabIndex = 3
        Me.B_FocusOut.Text = ">"
        Me.ToolTip1.SetToolTip(Me.B_FocusOut, "Auszug raus / Stopp - Pfeil rechts")
        Me.B_FocusOut.UseVisualStyleBackColor = True
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.LLzbCountdown, Me.TSS_Message, Me.TSS_ITime, Me.TssRa, Me.TssDec, Me.TSS_Synchro})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 386)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.ManagerRenderMode
        Me.StatusStrip1.ShowItemToolTips = True
        Me.StatusStrip1.Size = New System.Drawing.Size(346, 22)
        Me.StatusStrip1.SizingGrip = False
        Me.StatusStrip1.TabIndex = 4
        '
        'LLzbCountdown
        '
        Me.LLzbCountdown.AutoToolTip = True
        Me.LLzbCountdown.Name = "LLzbCountdown"
        Me.LLzbCountdown.Size = New System.Drawing.Size(0, 17)
        '
        'TSS_Message
        '
        Me.TSS_Message.AutoToolTip = True
        Me.TSS_Message.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Right
        Me.TSS_Message.Name = "TSS_Message"
        Me.TSS_Message.Size = New System.Drawing.Size(4, 17)
        Me.TSS_Message.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TSS_ITime
        '
        Me.TSS_ITime.AutoToolTip = True
        Me.TSS_ITime.Name = "TSS_ITime"
        Me.TSS_ITime.Size = New System.Drawing.Size(0, 17)
        '
        'TssRa
        '
        Me.TssRa.AutoToolTip = True
        Me.TssRa.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Right
        Me.TssRa.Name = "TssRa"
        Me.TssRa.Size = New System.Drawing.Size(24, 17)
        Me.TssRa.Text = "Ra"
        Me.TssRa.ToolTipText = "Bewegung in Rektaszension"
        '
        'TssDec
        '
        Me.TssDec.AutoToolTip = True
        Me.TssDec.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Right
        Me.TssDec.Name = "TssDec"
        Me.TssDec.Size = New System.Drawing.Size(29, 17)
        Me.TssDec.Text = "Dec"
        Me.TssDec.ToolTipText = "Bewegung in Deklination"
        '
        'TSS_Synchro
        '
        Me.TSS_Synchro.AutoToolTip = True
        Me.TSS_Synchro.Name = "TSS_Synchro"
        Me.TSS_Synchro.Size = New System.Drawing.Size(0, 17)
        Me.TSS_Synchro.ToolTipText = "auf ein Okular synchronisiert"
        '
        'B_FocusStop
        '
        Me.B_FocusStop.Location = New System.Drawing.Point(10, 70)
        Me.B_FocusStop.Name = "B_FocusStop"
        Me.B_FocusStop.Size = New System.Drawing.Size(141, 23)
        Me.B_FocusStop.TabIndex = 1
        Me.B_FocusStop.Text = "Stopp"
        Me.ToolTip1.SetToolTip(Me.B_FocusStop, "Stopp: Space-Taste oder Ctrl-Space")
        Me.B_FocusStop.UseVisualStyleBackColor = True
        '
        'TB_FocuspositionMM
        '
        Me.TB_FocuspositionMM.Location = New System.Drawing.Point(86, 39)
        Me.TB_FocuspositionMM.Name = "TB_FocuspositionMM"
        Me.TB_FocuspositionMM.ReadOnly = True
        Me.TB_FocuspositionMM.Size = New System.Drawing.Size(69, 20)
        Me.TB_FocuspositionMM.TabIndex = 3
        Me.TB_FocuspositionMM.TabStop = False
        Me.TB_FocuspositionMM.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'PB_Focusposition
        '
        Me.PB_Focusposition.Location = New System.Drawing.Point(4, 375)
        Me.PB_Focusposition.Name = "PB_Focusposition"
        Me.PB_Focusposition.Size = New System.Drawing.Size(342, 10)
        Me.PB_Focusposition.Step = 1
        Me.PB_Focusposition.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.PB_Focusposition.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.PB_Focusposition, "Position des Auszugs")
        '
        'TB_Focusposition
        '
        Me.TB_Focusposition.Location = New System.Drawing.Point(86, 13)
        Me.TB_Focusposition.Name = "TB_Focusposition"
        Me.TB_Focusposition.ReadOnly = True
        Me.TB_Focusposition.Size = New System.Drawing.Size(69, 20)
        Me.TB_Focusposition.TabIndex = 1
        Me.TB_Focusposition.TabStop = False
        Me.TB_Focusposition.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'GB_FokusImpuls
        '
        Me.GB_FokusImpuls.BackColor = System.Drawing.SystemColors.Control
        Me.GB_FokusImpuls.Controls.Add(Me.N_Focustime)
        Me.GB_FokusImpuls.Controls.Add(Me.B_Fplus)
        Me.GB_FokusImpuls.Controls.Add(Me.B_Fminus)
        Me.GB_FokusImpuls.Controls.Add(Me.Label15)
        Me.GB_FokusImpuls.Controls.Add(Me.B_FocusIn)
        Me.GB_FokusImpuls.Controls.Add(Me.B_FocusOut)
        Me.GB_FokusImpuls.Controls.Add(Me.B_FocusStop)
        Me.GB_FokusImpuls.Controls.Add(Me.UmrechnungsTip)
        Me.GB_FokusImpuls.Controls.Add(Me.PanelFocus)
        Me.GB_FokusImpuls.Location = New System.Drawing.Point(6, 6)
        Me.GB_FokusImpuls.Name = "GB_FokusImpuls"
        Me.GB_FokusImpuls.Size = New System.Drawing.Size(161, 157)
        Me.GB_FokusImpuls.TabIndex = 0
        Me.GB_FokusImpuls.TabStop = False
        Me.GB_FokusImpuls.Text = "Fokussieren"
        '
        'N_Focustime
        '
        Me.N_Focustime.ContextMenuStrip = Me.CmFocusTime
        Me.N_Focustime.Location = New System.Drawing.Point(86, 128)
        Me.N_Focustime.Maximum = New Decimal(New Integer() {8192, 0, 0, 0})
        Me.N_Focustime.Minimum = New Decimal(New Integer() {64, 0, 0, 0})
        Me.N_Focustime.Name = "N_Focustime"
        Me.N_Focustime.ReadOnly = True
        Me.N_Focustime.Size = New System.Drawing.Size(65, 20)
        Me.N_Focustime.TabIndex = 8
        Me.N_Focustime.Value = New Decimal(New Integer() {256, 0, 0, 0})
        '
        'CmFocusTime
        '
        Me.CmFocusTime.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CmFocusTime64, Me.CmFocusTime128, Me.CmFocusTime256, Me.CmFocusTime512, Me.CmFocusTime1024, Me.CmFocusTime2048, Me.CmFocusTime4096})
        Me.CmFocusTime.Name = "CmLzb"
        Me.CmFocusTime.ShowImageMargin = False
        Me.CmFocusTime.Size = New System.Drawing.Size(85, 158)
        '
        'CmFocusTime64
        '
        Me.CmFocusTime64.Name = "CmFocusTime64"
        Me.CmFocusTime64.Size = New System.Drawing.Size(84, 22)
        Me.CmFocusTime64.Text = "64"
        '
        'CmFocusTime128
        '
        Me.CmFocusTime128.Name = "CmFocusTime128"
        Me.CmFocusTime128.Size = New System.Drawing.Size(84, 22)
        Me.CmFocusTime128.Text = "128"
        '
        'CmFocusTime256
        '
        Me.CmFocusTime256.Name = "CmFocusTime256"
        Me.CmFocusTime256.Size = New System.Drawing.Size(84, 22)
        Me.CmFocusTime256.Text = "256"
        '
        'CmFocusTime512
        '
        Me.CmFocusTime512.Name = "CmFocusTime512"
        Me.CmFocusTime512.Size = New System.Drawing.Size(84, 22)
        Me.CmFocusTime512.Text = "512"
        '
        'CmFocusTime1024
        '
        Me.CmFocusTime1024.Name = "CmFocusTime1024"
        Me.CmFocusTime1024.Size = New System.Drawing.Size(84, 22)
        Me.CmFocusTime1024.Text = "1024"
        '
        'CmFocusTime2048
        '
        Me.CmFocusTime2048.Name = "CmFocusTime2048"
        Me.CmFocusTime2048.Size = New System.Drawing.Size(84, 22)
        Me.CmFocusTime2048.Text = "2048"
        '
        'CmFocusTime4096
        '
        Me.CmFocusTime4096.Name = "CmFocusTime4096"
        Me.CmFocusTime4096.Size = New System.Drawing.Size(84, 22)
        Me.CmFocusTime4096.Text = "4096"
        '
        'B_Fplus
        '
        Me.B_Fplus.Location = New System.Drawing.Point(61, 19)
        Me.B_Fplus.Name = "B_Fplus"
        Me.B_Fplus.Size = New System.Drawing.Size(43, 23)
        Me.B_Fplus.TabIndex = 4
        Me.B_Fplus.TabStop = False
        Me.B_Fplus.Text = "I +"
        Me.ToolTip1.SetToolTip(Me.B_Fplus, "Impuls*2 - Pfeil oben")
        Me.B_Fplus.UseVisualStyleBackColor = True
        '
        'B_Fminus
        '
        Me.B_Fminus.Location = New System.Drawing.Point(61, 44)
        Me.B_Fminus.Name = "B_Fminus"
        Me.B_Fminus.Size = New System.Drawing.Size(43, 23)
        Me.B_Fminus.TabIndex = 5
        Me.B_Fminus.TabStop = False
        Me.B_Fminus.Text = "I -"
        Me.ToolTip1.SetToolTip(Me.B_Fminus, "Impuls/2 - Pfeil unten")
        Me.B_Fminus.UseVisualStyleBackColor = True
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(6, 130)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(64, 13)
        Me.Label15.TabIndex = 7
        Me.Label15.Text = "Impulsdauer"
        '
        'UmrechnungsTip
        '
        Me.UmrechnungsTip.AutoSize = True
        Me.UmrechnungsTip.Location = New System.Drawing.Point(6, 106)
        Me.UmrechnungsTip.Name = "UmrechnungsTip"
        Me.UmrechnungsTip.Size = New System.Drawing.Size(16, 13)
        Me.UmrechnungsTip.TabIndex = 6
        Me.UmrechnungsTip.Text = "..."
        '
        'PanelFocus
        '
        Me.PanelFocus.Location = New System.Drawing.Point(6, 14)
        Me.PanelFocus.Name = "PanelFocus"
        Me.PanelFocus.Size = New System.Drawing.Size(149, 84)
        Me.PanelFocus.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.PanelFocus, "Gross-Taste: Wechsel Fokus <-> Ausrichten")
        '
        'GB_Position
        '
        Me.GB_Position.BackColor = System.Drawing.SystemColors.Control
        Me.GB_Position.Controls.Add(Me.Label5)
        Me.GB_Position.Controls.Add(Me.Label3)
        Me.GB_Position.Controls.Add(Me.TB_FocuspositionMM)
        Me.GB_Position.Controls.Add(Me.B_FocusSave)
        Me.GB_Position.Controls.Add(Me.B_FocusSaveAs)
        Me.GB_Position.Controls.Add(Me.TB_Focusposition)
        Me.GB_Position.Location = New System.Drawing.Point(6, 169)
        Me.GB_Position.Name = "GB_Position"
        Me.GB_Position.Size = New System.Drawing.Size(161, 92)
        Me.GB_Position.TabIndex = 1
        Me.GB_Position.TabStop = False
        Me.GB_Position.Text = "Fokusposition"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(6, 42)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(27, 13)
        Me.Label5.TabIndex = 2
        Me.Label5.Text = "Hub"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(6, 16)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(25, 13)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "Zeit"
        '
        'B_FocusSave
        '
        Me.B_FocusSave.Location = New System.Drawing.Point(8, 63)
        Me.B_FocusSave.Name = "B_FocusSave"
        Me.B_FocusSave.Size = New System.Drawing.Size(72, 23)
        Me.B_FocusSave.TabIndex = 4
        Me.B_FocusSave.Text = "Speichern"
        Me.B_FocusSave.UseVisualStyleBackColor = True
        '
        'B_FocusSaveAs
        '
        Me.B_FocusSaveAs.Location = New System.Drawing.Point(86, 63)
        Me.B_FocusSaveAs.Name = "B_FocusSaveAs"
        Me.B_FocusSaveAs.Size = New System.Drawing.Size(69, 23)
        Me.B_FocusSaveAs.TabIndex = 5
        Me.B_FocusSaveAs.Text = "Neu als ..."
        Me.ToolTip1.SetToolTip(Me.B_FocusSaveAs, "Als neue Zeile Speichern")
        Me.B_FocusSaveAs.UseVisualStyleBackColor = True
        '
        'B_Speed
        '
        Me.B_Speed.Location = New System.Drawing.Point(9, 103)
        Me.B_Speed.Name = "B_Speed"
        Me.B_Speed.Size = New System.Drawing.Size(151, 23)
        Me.B_Speed.TabIndex = 5
        Me.B_Speed.Text = "Messung starten"
        Me.B_Speed.UseVisualStyleBackColor = True
        '
        'L_Speedtext
        '
        Me.L_Speedtext.Location = New System.Drawing.Point(6, 46)
        Me.L_Speedtext.Name = "L_Speedtext"
        Me.L_Speedtext.Size = New System.Drawing.Size(313, 20)
        Me.L_Speedtext.TabIndex = 2
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.B_UmdrehungRaus)
        Me.GroupBox2.Controls.Add(Me.B_UmdrehungRein)
        Me.GroupBox2.Controls.Add(Me.TB_NewSpeed)
        Me.GroupBox2.Controls.Add(Me.B_Cancel)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.B_Speed)
        Me.GroupBox2.Controls.Add(Me.L_Speedtext)
        Me.GroupBox2.Location = New System.Drawing.Point(3, 75)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(327, 136)
        Me.GroupBox2.TabIndex = 4
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Geschwindigkeit messen"
        '
        'B_UmdrehungRaus
        '
        Me.B_UmdrehungRaus.Location = New System.Drawing.Point(176, 73)
        Me.B_UmdrehungRaus.Name = "B_UmdrehungRaus"
        Me.B_UmdrehungRaus.Size = New System.Drawing.Size(143, 23)
        Me.B_UmdrehungRaus.TabIndex = 4
        Me.B_UmdrehungRaus.Text = "etwa 1 Umdrehung raus"
        Me.B_UmdrehungRaus.UseVisualStyleBackColor = True
        Me.B_UmdrehungRaus.Visible = False
        '
        'B_UmdrehungRein
        '
        Me.B_UmdrehungRein.Location = New System.Drawing.Point(9, 73)
        Me.B_UmdrehungRein.Name = "B_UmdrehungRein"
        Me.B_UmdrehungRein.Size = New System.Drawing.Size(151, 23)
        Me.B_UmdrehungRein.TabIndex = 3
        Me.B_UmdrehungRein.Text = "etwa 1 Umdrehung rein"
        Me.B_UmdrehungRein.UseVisualStyleBackColor = True
        Me.B_UmdrehungRein.Visible = False
        '
        'TB_NewSpeed
        '
        Me.TB_NewSpeed.Location = New System.Drawing.Point(210, 19)
        Me.TB_NewSpeed.Name = "TB_NewSpeed"
        Me.TB_NewSpeed.ReadOnly = True
        Me.TB_NewSpeed.Size = New System.Drawing.Size(109, 20)
        Me.TB_NewSpeed.TabIndex = 1
        Me.TB_NewSpeed.TabStop = False
        Me.TB_NewSpeed.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'B_Cancel
        '
        Me.B_Cancel.Enabled = False
        Me.B_Cancel.Location = New System.Drawing.Point(176, 102)
        Me.B_Cancel.Name = "B_Cancel"
        Me.B_Cancel.Size = New System.Drawing.Size(143, 23)
        Me.B_Cancel.TabIndex = 6
        Me.B_Cancel.Text = "Abbrechen"
        Me.B_Cancel.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(6, 22)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(65, 13)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "Neue Dauer"
        '
        'ToolStripContainer1
        '
        '
        'ToolStripContainer1.ContentPanel
        '
        Me.ToolStripContainer1.ContentPanel.Size = New System.Drawing.Size(346, 1)
        Me.ToolStripContainer1.Dock = System.Windows.Forms.DockStyle.Top
        Me.ToolStripContainer1.Location = New System.Drawing.Point(0, 24)
        Me.ToolStripContainer1.Name = "ToolStripContainer1"
        Me.ToolStripContainer1.Size = New System.Drawing.Size(346, 26)
        Me.ToolStripContainer1.TabIndex = 16
        '
        'ToolStripContainer1.TopToolStripPanel
        '
        Me.ToolStripContainer1.TopToolStripPanel.Controls.Add(Me.ToolStrip1)
        '
        'ToolStrip1
        '
        Me.ToolStrip1.AutoSize = False
        Me.ToolStrip1.Dock = System.Windows.Forms.DockStyle.None
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSB_Neu, Me.ÖffnenToolStripButton, Me.SpeichernToolStripButton, Me.toolStripSeparator6, Me.BVerbinden, Me.TSB_Anschlag, Me.BLetzte, Me.ToolStripSeparator3, Me.TSB_Notiz, Me.BLog, Me.BWebcam, Me.BPlanetarium, Me.ToolStripSeparator8, Me.BUpdateCheck, Me.HilfeToolStripButton})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(346, 25)
        Me.ToolStrip1.Stretch = True
        Me.ToolStrip1.TabIndex = 0
        '
        'TSB_Neu
        '
        Me.TSB_Neu.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSB_Neu.Image = My.Resources.Resources.documentnew
        Me.TSB_Neu.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Neu.Name = "TSB_Neu"
        Me.TSB_Neu.Size = New System.Drawing.Size(23, 22)
        Me.TSB_Neu.Text = "&Neu"
        Me.TSB_Neu.ToolTipText = "NeuOkulardatei"
        '
        'ÖffnenToolStripButton
        '
        Me.ÖffnenToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ÖffnenToolStripButton.Image = My.Resources.Resources.documentopen
        Me.ÖffnenToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ÖffnenToolStripButton.Name = "ÖffnenToolStripButton"
        Me.ÖffnenToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.ÖffnenToolStripButton.Text = "Ö&ffnen"
        '
        'SpeichernToolStripButton
        '
        Me.SpeichernToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.SpeichernToolStripButton.Image = CType(resources.GetObject("SpeichernToolStripButton.Image"), System.Drawing.Image)
        Me.SpeichernToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.SpeichernToolStripButton.Name = "SpeichernToolStripButton"
        Me.SpeichernToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.SpeichernToolStripButton.Text = "&Speichern"
        '
        'toolStripSeparator6
        '
        Me.toolStripSeparator6.Name = "toolStripSeparator6"
        Me.toolStripSeparator6.Size = New System.Drawing.Size(6, 25)
        '
        'BVerbinden
        '
        Me.BVerbinden.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BVerbinden.Image = My.Resources.Resources.connect
        Me.BVerbinden.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.BVerbinden.Name = "BVerbinden"
        Me.BVerbinden.Size = New System.Drawing.Size(23, 22)
        Me.BVerbinden.Text = "Verbinden"
        '
        'TSB_Anschlag
        '
        Me.TSB_Anschlag.CheckOnClick = True
        Me.TSB_Anschlag.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSB_Anschlag.Image = CType(resources.GetObject("TSB_Anschlag.Image"), System.Drawing.Image)
        Me.TSB_Anschlag.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Anschlag.Name = "TSB_Anschlag"
        Me.TSB_Anschlag.Size = New System.Drawing.Size(23, 22)
        Me.TSB_Anschlag.Text = "Anschlag"
        Me.TSB_Anschlag.ToolTipText = "Fokussierer Anschlag"
        '
        'BLetzte
        '
        Me.BLetzte.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BLetzte.Image = My.Resources.Resources.undog
        Me.BLetzte.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.BLetzte.Name = "BLetzte"
        Me.BLetzte.Size = New System.Drawing.Size(23, 22)
        Me.BLetzte.ToolTipText = "Letzte Ausrichtung zurück"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'TSB_Notiz
        '
        Me.TSB_Notiz.CheckOnClick = True
        Me.TSB_Notiz.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSB_Notiz.Image = CType(resources.GetObject("TSB_Notiz.Image"), System.Drawing.Image)
        Me.TSB_Notiz.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Notiz.Name = "TSB_Notiz"
        Me.TSB_Notiz.Size = New System.Drawing.Size(23, 22)
        Me.TSB_Notiz.Text = "Notiz"
        Me.TSB_Notiz.ToolTipText = "Notiz erfassen"
        '
        'BLog
        '
        Me.BLog.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BLog.Image = My.Resources.Resources.addressbooknew
        Me.BLog.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.BLog.Name = "BLog"
        Me.BLog.Size = New System.Drawing.Size(23, 22)
        Me.BLog.Text = "Logbuch"
        '
        'BWebcam
        '
        Me.BWebcam.CheckOnClick = True
        Me.BWebcam.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BWebcam.Image = CType(resources.GetObject("BWebcam.Image"), System.Drawing.Image)
        Me.BWebcam.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.BWebcam.Name = "BWebcam"
        Me.BWebcam.Size = New System.Drawing.Size(23, 22)
        Me.BWebcam.Text = "Kamera"
        Me.BWebcam.ToolTipText = "Vorschau 1"
        '
        'BPlanetarium
        '
        Me.BPlanetarium.CheckOnClick = True
        Me.BPlanetarium.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BPlanetarium.Image = CType(resources.GetObject("BPlanetarium.Image"), System.Drawing.Image)
        Me.BPlanetarium.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.BPlanetarium.Name = "BPlanetarium"
        Me.BPlanetarium.Size = New System.Drawing.Size(23, 22)
        Me.BPlanetarium.Text = "Planetarium"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(6, 25)
        '
        'BUpdateCheck
        '
        Me.BUpdateCheck.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BUpdateCheck.Image = My.Resources.Resources.update_recommended
        Me.BUpdateCheck.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.BUpdateCheck.Name = "BUpdateCheck"
        Me.BUpdateCheck.Size = New System.Drawing.Size(23, 22)
        Me.BUpdateCheck.Text = "ToolStripButton2"
        Me.BUpdateCheck.ToolTipText = "Es ist eine neue Version von Fokuspokus verfügbar"
        Me.BUpdateCheck.Visible = False
        '
        'HilfeToolStripButton
        '
        Me.HilfeToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.HilfeToolStripButton.Image = CType(resources.GetObject("HilfeToolStripButton.Image"), System.Drawing.Image)
        Me.HilfeToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.HilfeToolStripButton.Name = "HilfeToolStripButton"
        Me.HilfeToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.HilfeToolStripButton.Text = "Hi&lfe"
        '
        'LV_Fokuspunkte
        '
        Me.LV_Fokuspunkte.AllowColumnReorder = True
        Me.LV_Fokuspunkte.BackColor = System.Drawing.SystemColors.Control
        Me.LV_Fokuspunkte.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader4, Me.ColumnHeader5, Me.ColumnHeader6})
        Me.LV_Fokuspunkte.ContextMenuStrip = Me.ContextMenuFokuspunkte
        Me.LV_Fokuspunkte.FullRowSelect = True
        Me.LV_Fokuspunkte.Location = New System.Drawing.Point(8, 6)
        Me.LV_Fokuspunkte.MultiSelect = False
        Me.LV_Fokuspunkte.Name = "LV_Fokuspunkte"
        Me.LV_Fokuspunkte.Size = New System.Drawing.Size(328, 247)
        Me.LV_Fokuspunkte.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.LV_Fokuspunkte, "Doppelklick für Details")
        Me.LV_Fokuspunkte.UseCompatibleStateImageBehavior = False
        Me.LV_Fokuspunkte.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Fokuspunkt"
        Me.ColumnHeader1.Width = 89
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Okular"
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "Adapter"
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "Barlow"
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Text = "Skala"
        '
        'ColumnHeader6
        '
        Me.ColumnHeader6.Text = "Bemerkung"
        '
        'ContextMenuFokuspunkte
        '
        Me.ContextMenuFokuspunkte.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CmSyncFocus, Me.CmGoFocus, Me.CmSelect})
        Me.ContextMenuFokuspunkte.Name = "ContextMenu"
        Me.ContextMenuFokuspunkte.ShowImageMargin = False
        Me.ContextMenuFokuspunkte.Size = New System.Drawing.Size(137, 70)
        '
        'CmSyncFocus
        '
        Me.CmSyncFocus.Name = "CmSyncFocus"
        Me.CmSyncFocus.Size = New System.Drawing.Size(136, 22)
        Me.CmSyncFocus.Text = "Synchronisieren"
        '
        'CmGoFocus
        '
        Me.CmGoFocus.Name = "CmGoFocus"
        Me.CmGoFocus.Size = New System.Drawing.Size(136, 22)
        Me.CmGoFocus.Text = "Fokussieren"
        '
        'CmSelect
        '
        Me.CmSelect.Name = "CmSelect"
        Me.CmSelect.Size = New System.Drawing.Size(136, 22)
        Me.CmSelect.Text = "Ändern"
        '
        'OpenFileDialog
        '
        Me.OpenFileDialog.DefaultExt = "txt"
        Me.OpenFileDialog.Filter = "Text|*.txt"
        Me.OpenFileDialog.InitialDirectory = "Eigene Dateien"
        Me.OpenFileDialog.ValidateNames = False
        '
        'SaveFileDialog
        '
        Me.SaveFileDialog.DefaultExt = "txt"
        Me.SaveFileDialog.Filter = "Text|*.txt"
        '
        'TimerFocus
        '
        Me.TimerFocus.Interval = 1000
        Me.TimerFocus.SynchronizingObject = Me
        '
        'TimerFocusProgress
        '
        Me.TimerFocusProgress.Interval = 500
        '
        'Tabstrip
        '
        Me.Tabstrip.Controls.Add(Me.Focuspoints)
        Me.Tabstrip.Controls.Add(Me.TP_Focus)
        Me.Tabstrip.Controls.Add(Me.TpAufnahme)
        Me.Tabstrip.Controls.Add(Me.TPDslr)
        Me.Tabstrip.Controls.Add(Me.TPGuide)
        Me.Tabstrip.Controls.Add(Me.Speed)
        Me.Tabstrip.Location = New System.Drawing.Point(0, 50)
        Me.Tabstrip.Name = "Tabstrip"
        Me.Tabstrip.SelectedIndex = 0
        Me.Tabstrip.Size = New System.Drawing.Size(347, 309)
        Me.Tabstrip.TabIndex = 1
        '
        'Focuspoints
        '
        Me.Focuspoints.BackColor = System.Drawing.Color.Transparent
        Me.Focuspoints.Controls.Add(Me.B_GoFocusStop)
        Me.Focuspoints.Controls.Add(Me.B_SyncFocus)
        Me.Focuspoints.Controls.Add(Me.B_GoFocus)
        Me.Focuspoints.Controls.Add(Me.LV_Fokuspunkte)
        Me.Focuspoints.Location = New System.Drawing.Point(4, 22)
        Me.Focuspoints.Name = "Focuspoints"
        Me.Focuspoints.Padding = New System.Windows.Forms.Padding(3)
        Me.Focuspoints.Size = New System.Drawing.Size(339, 283)
        Me.Focuspoints.TabIndex = 0
        Me.Focuspoints.Tag = ""
        Me.Focuspoints.Text = "Okulare"
        Me.Focuspoints.ToolTipText = "Gespeicherte Fokuspositionen"
        Me.Focuspoints.UseVisualStyleBackColor = True
        '
        'B_GoFocusStop
        '
        Me.B_GoFocusStop.Location = New System.Drawing.Point(261, 256)
        Me.B_GoFocusStop.Name = "B_GoFocusStop"
        Me.B_GoFocusStop.Size = New System.Drawing.Size(75, 23)
        Me.B_GoFocusStop.TabIndex = 3
        Me.B_GoFocusStop.Text = "Stopp"
        Me.B_GoFocusStop.UseVisualStyleBackColor = True
        '
        'B_SyncFocus
        '
        Me.B_SyncFocus.Location = New System.Drawing.Point(8, 256)
        Me.B_SyncFocus.Name = "B_SyncFocus"
        Me.B_SyncFocus.Size = New System.Drawing.Size(111, 23)
        Me.B_SyncFocus.TabIndex = 1
        Me.B_SyncFocus.Text = "Synchronisieren"
        Me.ToolTip1.SetToolTip(Me.B_SyncFocus, "Als Bezugspunkt festlegen, auf welches Okular" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "der Okularauszug gerade eingestellt ist")
        Me.B_SyncFocus.UseVisualStyleBackColor = True
        '
        'B_GoFocus
        '
        Me.B_GoFocus.Location = New System.Drawing.Point(125, 256)
        Me.B_GoFocus.Name = "B_GoFocus"
        Me.B_GoFocus.Size = New System.Drawing.Size(103, 23)
        Me.B_GoFocus.TabIndex = 2
        Me.B_GoFocus.Text = "Fokussieren"
        Me.ToolTip1.SetToolTip(Me.B_GoFocus, "Auszug auf die Position der " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & " markierten Zeile bewegen")
        Me.B_GoFocus.UseVisualStyleBackColor = True
        '
        'TP_Focus
        '
        Me.TP_Focus.BackColor = System.Drawing.Color.Transparent
        Me.TP_Focus.Controls.Add(Me.GB_Position)
        Me.TP_Focus.Controls.Add(Me.GB_FokusImpuls)
        Me.TP_Focus.Controls.Add(Me.GB_Focus)
        Me.TP_Focus.Location = New System.Drawing.Point(4, 22)
        Me.TP_Focus.Name = "TP_Focus"
        Me.TP_Focus.Padding = New System.Windows.Forms.Padding(3)
        Me.TP_Focus.Size = New System.Drawing.Size(339, 283)
        Me.TP_Focus.TabIndex = 3
        Me.TP_Focus.Text = "Steuerbox"
        Me.ToolTip1.SetToolTip(Me.TP_Focus, "Fokus und Ausrichtung")
        Me.TP_Focus.UseVisualStyleBackColor = True
        '
        'GB_Focus
        '
        Me.GB_Focus.BackColor = System.Drawing.SystemColors.Control
        Me.GB_Focus.Controls.Add(Me.Gb_Guide)
        Me.GB_Focus.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GB_Focus.Location = New System.Drawing.Point(3, 3)
        Me.GB_Focus.Name = "GB_Focus"
        Me.GB_Focus.Size = New System.Drawing.Size(333, 277)
        Me.GB_Focus.TabIndex = 26
        '
        'Gb_Guide
        '
        Me.Gb_Guide.Controls.Add(Me.CBDrehung)
        Me.Gb_Guide.Controls.Add(Me.CB_Aufrecht)
        Me.Gb_Guide.Controls.Add(Me.Label16)
        Me.Gb_Guide.Controls.Add(Me.CB_Trackspeed)
        Me.Gb_Guide.Controls.Add(Me.CbIntelly)
        Me.Gb_Guide.Controls.Add(Me.N_GuideWidth)
        Me.Gb_Guide.Controls.Add(Me.Label14)
        Me.Gb_Guide.Controls.Add(Me.N_GuidePulse)
        Me.Gb_Guide.Controls.Add(Me.Label13)
        Me.Gb_Guide.Controls.Add(Me.Label12)
        Me.Gb_Guide.Controls.Add(Me.CB_GuideSpeed)
        Me.Gb_Guide.Controls.Add(Me.CB_EW)
        Me.Gb_Guide.Controls.Add(Me.B_E)
        Me.Gb_Guide.Controls.Add(Me.B_GuideStop)
        Me.Gb_Guide.Controls.Add(Me.B_S)
        Me.Gb_Guide.Controls.Add(Me.B_W)
        Me.Gb_Guide.Controls.Add(Me.B_N)
        Me.Gb_Guide.Controls.Add(Me.PanelGuide)
        Me.Gb_Guide.Location = New System.Drawing.Point(170, 3)
        Me.Gb_Guide.Name = "Gb_Guide"
        Me.Gb_Guide.Size = New System.Drawing.Size(161, 255)
        Me.Gb_Guide.TabIndex = 0
        Me.Gb_Guide.TabStop = False
        Me.Gb_Guide.Text = "Ausrichten"
        '
        'CBDrehung
        '
        Me.CBDrehung.AutoSize = True
        Me.CBDrehung.Location = New System.Drawing.Point(89, 226)
        Me.CBDrehung.Name = "CBDrehung"
        Me.CBDrehung.Size = New System.Drawing.Size(64, 17)
        Me.CBDrehung.TabIndex = 17
        Me.CBDrehung.Text = "90 Grad"
        Me.ToolTip1.SetToolTip(Me.CBDrehung, "Kamera von hinten gesehen um 90 Grad im Uhrzeigersinn gedreht" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Die Kamera senkrecht auf der Montierung")
        Me.CBDrehung.UseVisualStyleBackColor = True
        '
        'CB_Aufrecht
        '
        Me.CB_Aufrecht.AutoSize = True
        Me.CB_Aufrecht.Location = New System.Drawing.Point(89, 204)
        Me.CB_Aufrecht.Name = "CB_Aufrecht"
        Me.CB_Aufrecht.Size = New System.Drawing.Size(66, 17)
        Me.CB_Aufrecht.TabIndex = 15
        Me.CB_Aufrecht.Text = "Aufrecht"
        Me.ToolTip1.SetToolTip(Me.CB_Aufrecht, "Kamera ist aufrecht montiert" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Kameraboden = Süden (Deklination)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Bilder nach Süden sind aufrecht")
        Me.CB_Aufrecht.UseVisualStyleBackColor = True
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(4, 180)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(69, 13)
        Me.Label16.TabIndex = 12
        Me.Label16.Text = "Nachführung"
        '
        'CB_Trackspeed
        '
        Me.CB_Trackspeed.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB_Trackspeed.FormattingEnabled = True
        Me.CB_Trackspeed.Location = New System.Drawing.Point(100, 177)
        Me.CB_Trackspeed.Name = "CB_Trackspeed"
        Me.CB_Trackspeed.Size = New System.Drawing.Size(59, 21)
        Me.CB_Trackspeed.TabIndex = 13
        '
        'CbIntelly
        '
        Me.CbIntelly.AutoSize = True
        Me.CbIntelly.Location = New System.Drawing.Point(7, 226)
        Me.CbIntelly.Name = "CbIntelly"
        Me.CbIntelly.Size = New System.Drawing.Size(53, 17)
        Me.CbIntelly.TabIndex = 16
        Me.CbIntelly.Text = "Intelly"
        Me.CbIntelly.UseVisualStyleBackColor = True
        '
        'N_GuideWidth
        '
        Me.N_GuideWidth.ContextMenuStrip = Me.CmGuideWidth
        Me.N_GuideWidth.Location = New System.Drawing.Point(101, 103)
        Me.N_GuideWidth.Maximum = New Decimal(New Integer() {4096, 0, 0, 0})
        Me.N_GuideWidth.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.N_GuideWidth.Name = "N_GuideWidth"
        Me.N_GuideWidth.ReadOnly = True
        Me.N_GuideWidth.Size = New System.Drawing.Size(58, 20)
        Me.N_GuideWidth.TabIndex = 7
        Me.N_GuideWidth.ThousandsSeparator = True
        Me.ToolTip1.SetToolTip(Me.N_GuideWidth, "Bewegung")
        Me.N_GuideWidth.Value = New Decimal(New Integer() {128, 0, 0, 0})
        '
        'CmGuideWidth
        '
        Me.CmGuideWidth.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CmGuideWidth8, Me.CmGuideWidth16, Me.CmGuideWidth32, Me.CmGuideWidth64, Me.CmGuideWidth128, Me.CmGuideWidth256, Me.CmGuideWidth512, Me.CmGuideWidth1024, Me.CmGuideWidth2048, Me.CmGuideWidth4096})
        Me.CmGuideWidth.Name = "CmLzb"
        Me.CmGuideWidth.ShowImageMargin = False
        Me.CmGuideWidth.Size = New System.Drawing.Size(85, 224)
        '
        'CmGuideWidth8
        '
        Me.CmGuideWidth8.Name = "CmGuideWidth8"
        Me.CmGuideWidth8.Size = New System.Drawing.Size(84, 22)
        Me.CmGuideWidth8.Text = "8"
        '
        'CmGuideWidth16
        '
        Me.CmGuideWidth16.Name = "CmGuideWidth16"
        Me.CmGuideWidth16.Size = New System.Drawing.Size(84, 22)
        Me.CmGuideWidth16.Text = "16"
        '
        'CmGuideWidth32
        '
        Me.CmGuideWidth32.Name = "CmGuideWidth32"
        Me.CmGuideWidth32.Size = New System.Drawing.Size(84, 22)
        Me.CmGuideWidth32.Text = "32"
        '
        'CmGuideWidth64
        '
        Me.CmGuideWidth64.Name = "CmGuideWidth64"
        Me.CmGuideWidth64.Size = New System.Drawing.Size(84, 22)
        Me.CmGuideWidth64.Text = "64"
        '
        'CmGuideWidth128
        '
        Me.CmGuideWidth128.Name = "CmGuideWidth128"
        Me.CmGuideWidth128.Size = New System.Drawing.Size(84, 22)
        Me.CmGuideWidth128.Text = "128"
        '
        'CmGuideWidth256
        '
        Me.CmGuideWidth256.Name = "CmGuideWidth256"
        Me.CmGuideWidth256.Size = New System.Drawing.Size(84, 22)
        Me.CmGuideWidth256.Text = "256"
        '
        'CmGuideWidth512
        '
        Me.CmGuideWidth512.Name = "CmGuideWidth512"
        Me.CmGuideWidth512.Size = New System.Drawing.Size(84, 22)
        Me.CmGuideWidth512.Text = "512"
        '
        'CmGuideWidth1024
        '
        Me.CmGuideWidth1024.Name = "CmGuideWidth1024"
        Me.CmGuideWidth1024.Size = New System.Drawing.Size(84, 22)
        Me.CmGuideWidth1024.Text = "1024"
        '
        'CmGuideWidth2048
        '
        Me.CmGuideWidth2048.Name = "CmGuideWidth2048"
        Me.CmGuideWidth2048.Size = New System.Drawing.Size(84, 22)
        Me.CmGuideWidth2048.Text = "2048"
        '
        'CmGuideWidth4096
        '
        Me.CmGuideWidth4096.Name = "CmGuideWidth4096"
        Me.CmGuideWidth4096.Size = New System.Drawing.Size(84, 22)
        Me.CmGuideWidth4096.Text = "4096"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(4, 106)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(85, 13)
        Me.Label14.TabIndex = 6
        Me.Label14.Text = "Bogensekunden"
        '
        'N_GuidePulse
        '
        Me.N_GuidePulse.Increment = New Decimal(New Integer() {500, 0, 0, 0})
        Me.N_GuidePulse.InterceptArrowKeys = False
        Me.N_GuidePulse.Location = New System.Drawing.Point(100, 128)
        Me.N_GuidePulse.Maximum = New Decimal(New Integer() {300000, 0, 0, 0})
        Me.N_GuidePulse.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.N_GuidePulse.Name = "N_GuidePulse"
        Me.N_GuidePulse.Size = New System.Drawing.Size(59, 20)
        Me.N_GuidePulse.TabIndex = 9
        Me.N_GuidePulse.TabStop = False
        Me.N_GuidePulse.ThousandsSeparator = True
        Me.ToolTip1.SetToolTip(Me.N_GuidePulse, "Impulsdauer in Millisekunden")
        Me.N_GuidePulse.Value = New Decimal(New Integer() {100, 0, 0, 0})
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(5, 130)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(64, 13)
        Me.Label13.TabIndex = 8
        Me.Label13.Text = "Impulsdauer"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(3, 155)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(85, 13)
        Me.Label12.TabIndex = 10
        Me.Label12.Text = "Geschwindigkeit"
        '
        'CB_GuideSpeed
        '
        Me.CB_GuideSpeed.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB_GuideSpeed.FormattingEnabled = True
        Me.CB_GuideSpeed.Items.AddRange(New Object() {"1,33x", "2x", "8x", "16x"})
        Me.CB_GuideSpeed.Location = New System.Drawing.Point(100, 152)
        Me.CB_GuideSpeed.Name = "CB_GuideSpeed"
        Me.CB_GuideSpeed.Size = New System.Drawing.Size(59, 21)
        Me.CB_GuideSpeed.TabIndex = 11
        '
        'CB_EW
        '
        Me.CB_EW.AutoSize = True
        Me.CB_EW.Location = New System.Drawing.Point(6, 204)
        Me.CB_EW.Name = "CB_EW"
        Me.CB_EW.Size = New System.Drawing.Size(77, 17)
        Me.CB_EW.TabIndex = 14
        Me.CB_EW.Text = "Blick West"
        Me.ToolTip1.SetToolTip(Me.CB_EW, "Blick nach West")
        Me.CB_EW.UseVisualStyleBackColor = True
        '
        'B_E
        '
        Me.B_E.Location = New System.Drawing.Point(10, 44)
        Me.B_E.Name = "B_E"
        Me.B_E.Size = New System.Drawing.Size(43, 23)
        Me.B_E.TabIndex = 1
        Me.B_E.TabStop = False
        Me.ToolTip1.SetToolTip(Me.B_E, "Bild nach links - Pfeil links")
        Me.B_E.UseVisualStyleBackColor = True
        '
        'B_GuideStop
        '
        Me.B_GuideStop.Location = New System.Drawing.Point(10, 70)
        Me.B_GuideStop.Name = "B_GuideStop"
        Me.B_GuideStop.Size = New System.Drawing.Size(140, 23)
        Me.B_GuideStop.TabIndex = 3
        Me.B_GuideStop.TabStop = False
        Me.B_GuideStop.Text = "Stopp"
        Me.ToolTip1.SetToolTip(Me.B_GuideStop, "Stopp - Space" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Anklicken für Tastensteuerung")
        Me.B_GuideStop.UseVisualStyleBackColor = True
        '
        'B_S
        '
        Me.B_S.Location = New System.Drawing.Point(58, 44)
        Me.B_S.Name = "B_S"
        Me.B_S.Size = New System.Drawing.Size(43, 23)
        Me.B_S.TabIndex = 5
        Me.B_S.TabStop = False
        Me.ToolTip1.SetToolTip(Me.B_S, "Bild nach unten - Pfeil unten")
        Me.B_S.UseVisualStyleBackColor = True
        '
        'B_W
        '
        Me.B_W.Location = New System.Drawing.Point(107, 44)
        Me.B_W.Name = "B_W"
        Me.B_W.Size = New System.Drawing.Size(43, 23)
        Me.B_W.TabIndex = 2
        Me.B_W.TabStop = False
        Me.ToolTip1.SetToolTip(Me.B_W, "Bild nach rechts - Pfeil rechts")
        Me.B_W.UseVisualStyleBackColor = True
        '
        'B_N
        '
        Me.B_N.Location = New System.Drawing.Point(58, 19)
        Me.B_N.Name = "B_N"
        Me.B_N.Size = New System.Drawing.Size(43, 23)
        Me.B_N.TabIndex = 4
        Me.B_N.TabStop = False
        Me.ToolTip1.SetToolTip(Me.B_N, "Bild nach  oben - Pfeil oben")
        Me.B_N.UseVisualStyleBackColor = True
        '
        'PanelGuide
        '
        Me.PanelGuide.Location = New System.Drawing.Point(6, 14)
        Me.PanelGuide.Name = "PanelGuide"
        Me.PanelGuide.Size = New System.Drawing.Size(148, 84)
        Me.PanelGuide.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.PanelGuide, "Gross-Taste: Wechsel Fokus <-> Ausrichten")
        '
        'TpAufnahme
        '
        Me.TpAufnahme.BackColor = System.Drawing.Color.Transparent
        Me.TpAufnahme.Controls.Add(Me.GbPano)
        Me.TpAufnahme.Controls.Add(Me.GroupBox3)
        Me.TpAufnahme.Controls.Add(Me.GbVRecVideos)
        Me.TpAufnahme.Controls.Add(Me.GbVRecPics)
        Me.TpAufnahme.Location = New System.Drawing.Point(4, 22)
        Me.TpAufnahme.Name = "TpAufnahme"
        Me.TpAufnahme.Padding = New System.Windows.Forms.Padding(3)
        Me.TpAufnahme.Size = New System.Drawing.Size(339, 283)
        Me.TpAufnahme.TabIndex = 4
        Me.TpAufnahme.Tag = "Aufnahme"
        Me.TpAufnahme.Text = "Webcam"
        Me.ToolTip1.SetToolTip(Me.TpAufnahme, "Aufnahme mit Webcam")
        Me.TpAufnahme.UseVisualStyleBackColor = True
        '
        'GbPano
        '
        Me.GbPano.Controls.Add(Me.CbPanoStartPos)
        Me.GbPano.Controls.Add(Me.Label32)
        Me.GbPano.Controls.Add(Me.Label26)
        Me.GbPano.Controls.Add(Me.Label25)
        Me.GbPano.Controls.Add(Me.Label24)
        Me.GbPano.Controls.Add(Me.Label23)
        Me.GbPano.Controls.Add(Me.NPanoOverlap)
        Me.GbPano.Controls.Add(Me.CbPano)
        Me.GbPano.Controls.Add(Me.NPanoCount)
        Me.GbPano.Location = New System.Drawing.Point(3, 130)
        Me.GbPano.Name = "GbPano"
        Me.GbPano.Size = New System.Drawing.Size(331, 69)
        Me.GbPano.TabIndex = 2
        Me.GbPano.TabStop = False
        Me.GbPano.Text = "Panorama"
        '
        'CbPanoStartPos
        '
        Me.CbPanoStartPos.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbPanoStartPos.FormattingEnabled = True
        Me.CbPanoStartPos.Items.AddRange(New Object() {"Ecke links oben", "Mitte", "Oben mitte"})
        Me.CbPanoStartPos.Location = New System.Drawing.Point(248, 16)
        Me.CbPanoStartPos.Name = "CbPanoStartPos"
        Me.CbPanoStartPos.Size = New System.Drawing.Size(77, 21)
        Me.CbPanoStartPos.TabIndex = 8
        Me.ToolTip1.SetToolTip(Me.CbPanoStartPos, "Aktuelle Bild als Ecke oder Mitte des Mosaiks verwenden")
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(174, 19)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(65, 13)
        Me.Label32.TabIndex = 7
        Me.Label32.Text = "Startposition"
        Me.ToolTip1.SetToolTip(Me.Label32, "Aktuelle Bild als Ecke oder Mitte des Mosaiks verwenden")
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(155, 45)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(15, 13)
        Me.Label26.TabIndex = 6
        Me.Label26.Text = "%"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(173, 45)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(53, 13)
        Me.Label25.TabIndex = 2
        Me.Label25.Text = "Fortschritt"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(4, 45)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(68, 13)
        Me.Label24.TabIndex = 4
        Me.Label24.Text = "Überlappung"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(4, 19)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(36, 13)
        Me.Label23.TabIndex = 0
        Me.Label23.Text = "Größe"
        '
        'NPanoOverlap
        '
        Me.NPanoOverlap.InterceptArrowKeys = False
        Me.NPanoOverlap.Location = New System.Drawing.Point(103, 43)
        Me.NPanoOverlap.Name = "NPanoOverlap"
        Me.NPanoOverlap.Size = New System.Drawing.Size(52, 20)
        Me.NPanoOverlap.TabIndex = 5
        Me.ToolTip1.SetToolTip(Me.NPanoOverlap, "Überlappung in Prozent")
        Me.NPanoOverlap.Value = New Decimal(New Integer() {40, 0, 0, 0})
        '
        'CbPano
        '
        Me.CbPano.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbPano.FormattingEnabled = True
        Me.CbPano.Items.AddRange(New Object() {"kein", "2x2", "3x3", "4x4", "5x5", "6x6", "7x7", "8x8", "9x9"})
        Me.CbPano.Location = New System.Drawing.Point(103, 16)
        Me.CbPano.Name = "CbPano"
        Me.CbPano.Size = New System.Drawing.Size(52, 21)
        Me.CbPano.TabIndex = 1
        '
        'NPanoCount
        '
        Me.NPanoCount.Increment = New Decimal(New Integer() {0, 0, 0, 0})
        Me.NPanoCount.InterceptArrowKeys = False
        Me.NPanoCount.Location = New System.Drawing.Point(248, 43)
        Me.NPanoCount.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.NPanoCount.Name = "NPanoCount"
        Me.NPanoCount.ReadOnly = True
        Me.NPanoCount.Size = New System.Drawing.Size(49, 20)
        Me.NPanoCount.TabIndex = 3
        Me.NPanoCount.TabStop = False
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.TbVrecName)
        Me.GroupBox3.Controls.Add(Me.BVrecExplore)
        Me.GroupBox3.Controls.Add(Me.Label9)
        Me.GroupBox3.Controls.Add(Me.Label7)
        Me.GroupBox3.Controls.Add(Me.TbVrecFolder)
        Me.GroupBox3.Controls.Add(Me.BVrecFolder)
        Me.GroupBox3.Location = New System.Drawing.Point(3, 205)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(331, 72)
        Me.GroupBox3.TabIndex = 3
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Speichern"
        '
        'TbVrecName
        '
        Me.TbVrecName.Location = New System.Drawing.Point(100, 19)
        Me.TbVrecName.Name = "TbVrecName"
        Me.TbVrecName.Size = New System.Drawing.Size(160, 20)
        Me.TbVrecName.TabIndex = 1
        '
        'BVrecExplore
        '
        Me.BVrecExplore.Image = CType(resources.GetObject("BVrecExplore.Image"), System.Drawing.Image)
        Me.BVrecExplore.Location = New System.Drawing.Point(300, 43)
        Me.BVrecExplore.Name = "BVrecExplore"
        Me.BVrecExplore.Size = New System.Drawing.Size(28, 23)
        Me.BVrecExplore.TabIndex = 5
        Me.BVrecExplore.UseVisualStyleBackColor = False
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(4, 22)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(35, 13)
        Me.Label9.TabIndex = 0
        Me.Label9.Text = "Name"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(4, 48)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(61, 13)
        Me.Label7.TabIndex = 2
        Me.Label7.Text = "Verzeichnis"
        '
        'TbVrecFolder
        '
        Me.TbVrecFolder.Location = New System.Drawing.Point(100, 45)
        Me.TbVrecFolder.Name = "TbVrecFolder"
        Me.TbVrecFolder.ReadOnly = True
        Me.TbVrecFolder.Size = New System.Drawing.Size(160, 20)
        Me.TbVrecFolder.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.TbVrecFolder, "Dateiname")
        '
        'BVrecFolder
        '
        Me.BVrecFolder.Location = New System.Drawing.Point(266, 43)
        Me.BVrecFolder.Name = "BVrecFolder"
        Me.BVrecFolder.Size = New System.Drawing.Size(27, 23)
        Me.BVrecFolder.TabIndex = 4
        Me.BVrecFolder.Text = "..."
        Me.BVrecFolder.UseVisualStyleBackColor = True
        '
        'GbVRecVideos
        '
        Me.GbVRecVideos.Controls.Add(Me.BVRecVidStart)
        Me.GbVRecVideos.Controls.Add(Me.Label11)
        Me.GbVRecVideos.Controls.Add(Me.NVRecNrFrame)
        Me.GbVRecVideos.Controls.Add(Me.NVRecNrVid)
        Me.GbVRecVideos.Controls.Add(Me.Label8)
        Me.GbVRecVideos.Location = New System.Drawing.Point(3, 79)
        Me.GbVRecVideos.Name = "GbVRecVideos"
        Me.GbVRecVideos.Size = New System.Drawing.Size(331, 45)
        Me.GbVRecVideos.TabIndex = 1
        Me.GbVRecVideos.TabStop = False
        Me.GbVRecVideos.Text = "Videos"
        '
        'BVRecVidStart
        '
        Me.BVRecVidStart.Location = New System.Drawing.Point(251, 18)
        Me.BVRecVidStart.Name = "BVRecVidStart"
        Me.BVRecVidStart.Size = New System.Drawing.Size(75, 23)
        Me.BVRecVidStart.TabIndex = 4
        Me.BVRecVidStart.Text = "Start"
        Me.BVRecVidStart.UseVisualStyleBackColor = True
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(157, 23)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(12, 13)
        Me.Label11.TabIndex = 2
        Me.Label11.Text = "x"
        '
        'NVRecNrFrame
        '
        Me.NVRecNrFrame.ContextMenuStrip = Me.CmVRecNrFrame
        Me.NVRecNrFrame.Increment = New Decimal(New Integer() {100, 0, 0, 0})
        Me.NVRecNrFrame.InterceptArrowKeys = False
        Me.NVRecNrFrame.Location = New System.Drawing.Point(176, 21)
        Me.NVRecNrFrame.Maximum = New Decimal(New Integer() {4501, 0, 0, 0})
        Me.NVRecNrFrame.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NVRecNrFrame.Name = "NVRecNrFrame"
        Me.NVRecNrFrame.Size = New System.Drawing.Size(49, 20)
        Me.NVRecNrFrame.TabIndex = 3
        Me.NVRecNrFrame.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'CmVRecNrFrame
        '
        Me.CmVRecNrFrame.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TsVRecNrFrame100, Me.TsVRecNrFrame200, Me.TsVRecNrFrame300, Me.TsVRecNrFrame500, Me.TsVRecNrFrame1000, Me.TsVRecNrFrame2000, Me.TsVRecNrFrame4500})
        Me.CmVRecNrFrame.Name = "CmLzb"
        Me.CmVRecNrFrame.ShowImageMargin = False
        Me.CmVRecNrFrame.Size = New System.Drawing.Size(85, 158)
        '
        'TsVRecNrFrame100
        '
        Me.TsVRecNrFrame100.Name = "TsVRecNrFrame100"
        Me.TsVRecNrFrame100.Size = New System.Drawing.Size(84, 22)
        Me.TsVRecNrFrame100.Text = "100"
        '
        'TsVRecNrFrame200
        '
        Me.TsVRecNrFrame200.Name = "TsVRecNrFrame200"
        Me.TsVRecNrFrame200.Size = New System.Drawing.Size(84, 22)
        Me.TsVRecNrFrame200.Text = "200"
        '
        'TsVRecNrFrame300
        '
        Me.TsVRecNrFrame300.Name = "TsVRecNrFrame300"
        Me.TsVRecNrFrame300.Size = New System.Drawing.Size(84, 22)
        Me.TsVRecNrFrame300.Text = "300"
        '
        'TsVRecNrFrame500
        '
        Me.TsVRecNrFrame500.Name = "TsVRecNrFrame500"
        Me.TsVRecNrFrame500.Size = New System.Drawing.Size(84, 22)
        Me.TsVRecNrFrame500.Text = "500"
        '
        'TsVRecNrFrame1000
        '
        Me.TsVRecNrFrame1000.Name = "TsVRecNrFrame1000"
        Me.TsVRecNrFrame1000.Size = New System.Drawing.Size(84, 22)
        Me.TsVRecNrFrame1000.Text = "1000"
        '
        'TsVRecNrFrame2000
        '
        Me.TsVRecNrFrame2000.Name = "TsVRecNrFrame2000"
        Me.TsVRecNrFrame2000.Size = New System.Drawing.Size(84, 22)
        Me.TsVRecNrFrame2000.Text = "2000"
        '
        'TsVRecNrFrame4500
        '
        Me.TsVRecNrFrame4500.Name = "TsVRecNrFrame4500"
        Me.TsVRecNrFrame4500.Size = New System.Drawing.Size(84, 22)
        Me.TsVRecNrFrame4500.Text = "4500"
        '
        'NVRecNrVid
        '
        Me.NVRecNrVid.InterceptArrowKeys = False
        Me.NVRecNrVid.Location = New System.Drawing.Point(103, 21)
        Me.NVRecNrVid.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.NVRecNrVid.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NVRecNrVid.Name = "NVRecNrVid"
        Me.NVRecNrVid.Size = New System.Drawing.Size(52, 20)
        Me.NVRecNrVid.TabIndex = 1
        Me.NVRecNrVid.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(4, 23)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(84, 13)
        Me.Label8.TabIndex = 0
        Me.Label8.Text = "Videos x Frames"
        '
        'GbVRecPics
        '
        Me.GbVRecPics.BackColor = System.Drawing.SystemColors.Control
        Me.GbVRecPics.Controls.Add(Me.LSec)
        Me.GbVRecPics.Controls.Add(Me.NLzbTime)
        Me.GbVRecPics.Controls.Add(Me.BVrecPicStart)
        Me.GbVRecPics.Controls.Add(Me.CbVrecExt)
        Me.GbVRecPics.Controls.Add(Me.CbLzb)
        Me.GbVRecPics.Controls.Add(Me.NVrecNrPic)
        Me.GbVRecPics.Controls.Add(Me.Label6)
        Me.GbVRecPics.Location = New System.Drawing.Point(3, 6)
        Me.GbVRecPics.Name = "GbVRecPics"
        Me.GbVRecPics.Size = New System.Drawing.Size(331, 67)
        Me.GbVRecPics.TabIndex = 0
        Me.GbVRecPics.TabStop = False
        Me.GbVRecPics.Text = "Bilder"
        '
        'LSec
        '
        Me.LSec.AutoSize = True
        Me.LSec.Location = New System.Drawing.Point(231, 20)
        Me.LSec.Name = "LSec"
        Me.LSec.Size = New System.Drawing.Size(24, 13)
        Me.LSec.TabIndex = 2
        Me.LSec.Text = "sec"
        Me.ToolTip1.SetToolTip(Me.LSec, "Sekunden")
        '
        'NLzbTime
        '
        Me.NLzbTime.ContextMenuStrip = Me.CmLzbTime
        Me.NLzbTime.DecimalPlaces = 1
        Me.NLzbTime.Increment = New Decimal(New Integer() {5, 0, 0, 0})
        Me.NLzbTime.InterceptArrowKeys = False
        Me.NLzbTime.Location = New System.Drawing.Point(176, 17)
        Me.NLzbTime.Maximum = New Decimal(New Integer() {120, 0, 0, 0})
        Me.NLzbTime.Minimum = New Decimal(New Integer() {5, 0, 0, 65536})
        Me.NLzbTime.Name = "NLzbTime"
        Me.NLzbTime.Size = New System.Drawing.Size(49, 20)
        Me.NLzbTime.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.NLzbTime, "Belichtungszeit")
        Me.NLzbTime.Value = New Decimal(New Integer() {5, 0, 0, 0})
        '
        'CmLzbTime
        '
        Me.CmLzbTime.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Ts01, Me.Ts2, Me.Ts5, Me.Ts10, Me.Ts20, Me.Ts30, Me.Ts60})
        Me.CmLzbTime.Name = "CmLzb"
        Me.CmLzbTime.ShowImageMargin = False
        Me.CmLzbTime.Size = New System.Drawing.Size(73, 158)
        '
        'Ts01
        '
        Me.Ts01.Name = "Ts01"
        Me.Ts01.Size = New System.Drawing.Size(72, 22)
        Me.Ts01.Text = "1"
        '
        'Ts2
        '
        Me.Ts2.Name = "Ts2"
        Me.Ts2.Size = New System.Drawing.Size(72, 22)
        Me.Ts2.Text = "2"
        '
        'Ts5
        '
        Me.Ts5.Name = "Ts5"
        Me.Ts5.Size = New System.Drawing.Size(72, 22)
        Me.Ts5.Text = "5"
        '
        'Ts10
        '
        Me.Ts10.Name = "Ts10"
        Me.Ts10.Size = New System.Drawing.Size(72, 22)
        Me.Ts10.Text = "10"
        '
        'Ts20
        '
        Me.Ts20.Name = "Ts20"
        Me.Ts20.Size = New System.Drawing.Size(72, 22)
        Me.Ts20.Text = "20"
        '
        'Ts30
        '
        Me.Ts30.Name = "Ts30"
        Me.Ts30.Size = New System.Drawing.Size(72, 22)
        Me.Ts30.Text = "30"
        '
        'Ts60
        '
        Me.Ts60.Name = "Ts60"
        Me.Ts60.Size = New System.Drawing.Size(72, 22)
        Me.Ts60.Text = "60"
        '
        'BVrecPicStart
        '
        Me.BVrecPicStart.Location = New System.Drawing.Point(251, 40)
        Me.BVrecPicStart.Name = "BVrecPicStart"
        Me.BVrecPicStart.Size = New System.Drawing.Size(75, 23)
        Me.BVrecPicStart.TabIndex = 6
        Me.BVrecPicStart.Text = "Start"
        Me.BVrecPicStart.UseVisualStyleBackColor = True
        '
        'CbVrecExt
        '
        Me.CbVrecExt.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbVrecExt.FormattingEnabled = True
        Me.CbVrecExt.Items.AddRange(New Object() {".jpg", ".bmp", ".tif", ".png"})
        Me.CbVrecExt.Location = New System.Drawing.Point(176, 42)
        Me.CbVrecExt.Name = "CbVrecExt"
        Me.CbVrecExt.Size = New System.Drawing.Size(49, 21)
        Me.CbVrecExt.TabIndex = 5
        Me.ToolTip1.SetToolTip(Me.CbVrecExt, "Format")
        '
        'CbLzb
        '
        Me.CbLzb.AutoSize = True
        Me.CbLzb.Location = New System.Drawing.Point(7, 18)
        Me.CbLzb.Name = "CbLzb"
        Me.CbLzb.Size = New System.Drawing.Size(115, 17)
        Me.CbLzb.TabIndex = 0
        Me.CbLzb.Text = "Langzeitbelichtung"
        Me.CbLzb.UseVisualStyleBackColor = True
        '
        'NVrecNrPic
        '
        Me.NVrecNrPic.ContextMenuStrip = Me.CmVrecNrPic
        Me.NVrecNrPic.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.NVrecNrPic.InterceptArrowKeys = False
        Me.NVrecNrPic.Location = New System.Drawing.Point(103, 43)
        Me.NVrecNrPic.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.NVrecNrPic.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NVrecNrPic.Name = "NVrecNrPic"
        Me.NVrecNrPic.Size = New System.Drawing.Size(52, 20)
        Me.NVrecNrPic.TabIndex = 4
        Me.NVrecNrPic.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'CmVrecNrPic
        '
        Me.CmVrecNrPic.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TsVrecNrPic1, Me.TsVrecNrPic10, Me.TsVrecNrPic20, Me.TsVrecNrPic50, Me.TsVrecNrPic100, Me.TsVrecNrPic200, Me.TsVrecNrPic500, Me.TsVrecNrPic1000})
        Me.CmVrecNrPic.Name = "CmLzb"
        Me.CmVrecNrPic.ShowImageMargin = False
        Me.CmVrecNrPic.Size = New System.Drawing.Size(85, 180)
        '
        'TsVrecNrPic1
        '
        Me.TsVrecNrPic1.Name = "TsVrecNrPic1"
        Me.TsVrecNrPic1.Size = New System.Drawing.Size(84, 22)
        Me.TsVrecNrPic1.Text = "1"
        '
        'TsVrecNrPic10
        '
        Me.TsVrecNrPic10.Name = "TsVrecNrPic10"
        Me.TsVrecNrPic10.Size = New System.Drawing.Size(84, 22)
        Me.TsVrecNrPic10.Text = "10"
        '
        'TsVrecNrPic20
        '
        Me.TsVrecNrPic20.Name = "TsVrecNrPic20"
        Me.TsVrecNrPic20.Size = New System.Drawing.Size(84, 22)
        Me.TsVrecNrPic20.Text = "20"
        '
        'TsVrecNrPic50
        '
        Me.TsVrecNrPic50.Name = "TsVrecNrPic50"
        Me.TsVrecNrPic50.Size = New System.Drawing.Size(84, 22)
        Me.TsVrecNrPic50.Text = "50"
        '
        'TsVrecNrPic100
        '
        Me.TsVrecNrPic100.Name = "TsVrecNrPic100"
        Me.TsVrecNrPic100.Size = New System.Drawing.Size(84, 22)
        Me.TsVrecNrPic100.Text = "100"
        '
        'TsVrecNrPic200
        '
        Me.TsVrecNrPic200.Name = "TsVrecNrPic200"
        Me.TsVrecNrPic200.Size = New System.Drawing.Size(84, 22)
        Me.TsVrecNrPic200.Text = "200"
        '
        'TsVrecNrPic500
        '
        Me.TsVrecNrPic500.Name = "TsVrecNrPic500"
        Me.TsVrecNrPic500.Size = New System.Drawing.Size(84, 22)
        Me.TsVrecNrPic500.Text = "500"
        '
        'TsVrecNrPic1000
        '
        Me.TsVrecNrPic1000.Name = "TsVrecNrPic1000"
        Me.TsVrecNrPic1000.Size = New System.Drawing.Size(84, 22)
        Me.TsVrecNrPic1000.Text = "1000"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(4, 45)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(68, 13)
        Me.Label6.TabIndex = 3
        Me.Label6.Text = "Anzahl Bilder"
        '
        'TPDslr
        '
        Me.TPDslr.BackColor = System.Drawing.Color.Transparent
        Me.TPDslr.Controls.Add(Me.LbFocus)
        Me.TPDslr.Controls.Add(Me.GbDslrSerie)
        Me.TPDslr.Location = New System.Drawing.Point(4, 22)
        Me.TPDslr.Name = "TPDslr"
        Me.TPDslr.Padding = New System.Windows.Forms.Padding(3)
        Me.TPDslr.Size = New System.Drawing.Size(339, 283)
        Me.TPDslr.TabIndex = 6
        Me.TPDslr.Text = "DSLR"
        Me.TPDslr.UseVisualStyleBackColor = True
        '
        'LbFocus
        '
        Me.LbFocus.AutoSize = True
        Me.LbFocus.Location = New System.Drawing.Point(11, 253)
        Me.LbFocus.Name = "LbFocus"
        Me.LbFocus.Size = New System.Drawing.Size(163, 13)
        Me.LbFocus.TabIndex = 11
        Me.LbFocus.Text = "Fokussieren mit Strg + Pfeiltasten"
        '
        'GbDslrSerie
        '
        Me.GbDslrSerie.Controls.Add(Me.TbExifTitel)
        Me.GbDslrSerie.Controls.Add(Me.LbExifTitel)
        Me.GbDslrSerie.Controls.Add(Me.CbDslr)
        Me.GbDslrSerie.Controls.Add(Me.LbDslrShow)
        Me.GbDslrSerie.Controls.Add(Me.TbDslrTotal)
        Me.GbDslrSerie.Controls.Add(Me.Label31)
        Me.GbDslrSerie.Controls.Add(Me.Label30)
        Me.GbDslrSerie.Controls.Add(Me.TbDslrGbZeit)
        Me.GbDslrSerie.Controls.Add(Me.NDslrTime)
        Me.GbDslrSerie.Controls.Add(Me.BDslrSerieStart)
        Me.GbDslrSerie.Controls.Add(Me.Label27)
        Me.GbDslrSerie.Controls.Add(Me.NDslrSaveTime)
        Me.GbDslrSerie.Controls.Add(Me.NDslrPic)
        Me.GbDslrSerie.Controls.Add(Me.Label29)
        Me.GbDslrSerie.Controls.Add(Me.Label28)
        Me.GbDslrSerie.Controls.Add(Me.CbDslrRausch)
        Me.GbDslrSerie.Controls.Add(Me.CbDslrSpiegel)
        Me.GbDslrSerie.Location = New System.Drawing.Point(5, 6)
        Me.GbDslrSerie.Name = "GbDslrSerie"
        Me.GbDslrSerie.Size = New System.Drawing.Size(326, 231)
        Me.GbDslrSerie.TabIndex = 10
        Me.GbDslrSerie.TabStop = False
        Me.GbDslrSerie.Text = "Serienaufnahme"
        '
        'TbExifTitel
        '
        Me.TbExifTitel.Location = New System.Drawing.Point(123, 167)
        Me.TbExifTitel.Name = "TbExifTitel"
        Me.TbExifTitel.Size = New System.Drawing.Size(197, 20)
        Me.TbExifTitel.TabIndex = 19
        '
        'LbExifTitel
        '
        Me.LbExifTitel.AutoSize = True
        Me.LbExifTitel.Location = New System.Drawing.Point(6, 170)
        Me.LbExifTitel.Name = "LbExifTitel"
        Me.LbExifTitel.Size = New System.Drawing.Size(27, 13)
        Me.LbExifTitel.TabIndex = 18
        Me.LbExifTitel.Text = "Titel"
        Me.ToolTip1.SetToolTip(Me.LbExifTitel, "Bildtitel für Exif und Logbuch")
        '
        'CbDslr
        '
        Me.CbDslr.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbDslr.FormattingEnabled = True
        Me.CbDslr.Items.AddRange(New Object() {"keine Anzeige", "DSLR auf Vorschau 1", "Kamera (extern) auf Vorschau 1", "Ordner beobachten auf Vorschau 1", "DSLR auf Vorschau 2", "Kamera (extern) auf Vorschau 2", "Ordner beobachten auf Vorschau 2"})
        Me.CbDslr.Location = New System.Drawing.Point(123, 140)
        Me.CbDslr.Name = "CbDslr"
        Me.CbDslr.Size = New System.Drawing.Size(197, 21)
        Me.CbDslr.TabIndex = 17
        '
        'LbDslrShow
        '
        Me.LbDslrShow.AutoSize = True
        Me.LbDslrShow.Location = New System.Drawing.Point(6, 143)
        Me.LbDslrShow.Name = "LbDslrShow"
        Me.LbDslrShow.Size = New System.Drawing.Size(45, 13)
        Me.LbDslrShow.TabIndex = 16
        Me.LbDslrShow.Text = "Anzeige"
        '
        'TbDslrTotal
        '
        Me.TbDslrTotal.Location = New System.Drawing.Point(271, 114)
        Me.TbDslrTotal.Name = "TbDslrTotal"
        Me.TbDslrTotal.ReadOnly = True
        Me.TbDslrTotal.Size = New System.Drawing.Size(49, 20)
        Me.TbDslrTotal.TabIndex = 15
        Me.ToolTip1.SetToolTip(Me.TbDslrTotal, "Gesamtdauer der Serie hh:mm:ss")
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(200, 117)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(36, 13)
        Me.Label31.TabIndex = 14
        Me.Label31.Text = "Dauer"
        Me.ToolTip1.SetToolTip(Me.Label31, "Gesamtdauer der Serie")
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(200, 46)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(55, 13)
        Me.Label30.TabIndex = 13
        Me.Label30.Text = "Insgesamt"
        Me.ToolTip1.SetToolTip(Me.Label30, "Gesamtbelichtungszeit")
        '
        'TbDslrGbZeit
        '
        Me.TbDslrGbZeit.Location = New System.Drawing.Point(271, 43)
        Me.TbDslrGbZeit.Name = "TbDslrGbZeit"
        Me.TbDslrGbZeit.ReadOnly = True
        Me.TbDslrGbZeit.Size = New System.Drawing.Size(49, 20)
        Me.TbDslrGbZeit.TabIndex = 12
        Me.ToolTip1.SetToolTip(Me.TbDslrGbZeit, "Gesamtbelichtungszeit hh:mm:ss")
        '
        'NDslrTime
        '
        Me.NDslrTime.ContextMenuStrip = Me.CmDslrTime
        Me.NDslrTime.InterceptArrowKeys = False
        Me.NDslrTime.Location = New System.Drawing.Point(123, 44)
        Me.NDslrTime.Maximum = New Decimal(New Integer() {3600, 0, 0, 0})
        Me.NDslrTime.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NDslrTime.Name = "NDslrTime"
        Me.NDslrTime.Size = New System.Drawing.Size(55, 20)
        Me.NDslrTime.TabIndex = 11
        Me.ToolTip1.SetToolTip(Me.NDslrTime, "Belichtungszeit in Sekunden")
        Me.NDslrTime.Value = New Decimal(New Integer() {60, 0, 0, 0})
        '
        'CmDslrTime
        '
        Me.CmDslrTime.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TsDslrTime1, Me.TsDslrTime5, Me.TsDslrTime15, Me.TsDslrTime30, Me.TsDslrTime60, Me.TsDslrTime90, Me.TsDslrTime120, Me.TsDslrTime180, Me.TsDslrTime240, Me.TsDslrTime480})
        Me.CmDslrTime.Name = "CmLzb"
        Me.CmDslrTime.ShowImageMargin = False
        Me.CmDslrTime.Size = New System.Drawing.Size(79, 224)
        '
        'TsDslrTime1
        '
        Me.TsDslrTime1.Name = "TsDslrTime1"
        Me.TsDslrTime1.Size = New System.Drawing.Size(78, 22)
        Me.TsDslrTime1.Text = "1"
        '
        'TsDslrTime5
        '
        Me.TsDslrTime5.Name = "TsDslrTime5"
        Me.TsDslrTime5.Size = New System.Drawing.Size(78, 22)
        Me.TsDslrTime5.Text = "5"
        '
        'TsDslrTime15
        '
        Me.TsDslrTime15.Name = "TsDslrTime15"
        Me.TsDslrTime15.Size = New System.Drawing.Size(78, 22)
        Me.TsDslrTime15.Text = "15"
        '
        'TsDslrTime30
        '
        Me.TsDslrTime30.Name = "TsDslrTime30"
        Me.TsDslrTime30.Size = New System.Drawing.Size(78, 22)
        Me.TsDslrTime30.Text = "30"
        '
        'TsDslrTime60
        '
        Me.TsDslrTime60.Name = "TsDslrTime60"
        Me.TsDslrTime60.Size = New System.Drawing.Size(78, 22)
        Me.TsDslrTime60.Text = "60"
        '
        'TsDslrTime90
        '
        Me.TsDslrTime90.Name = "TsDslrTime90"
        Me.TsDslrTime90.Size = New System.Drawing.Size(78, 22)
        Me.TsDslrTime90.Text = "90"
        '
        'TsDslrTime120
        '
        Me.TsDslrTime120.Name = "TsDslrTime120"
        Me.TsDslrTime120.Size = New System.Drawing.Size(78, 22)
        Me.TsDslrTime120.Text = "120"
        '
        'TsDslrTime180
        '
        Me.TsDslrTime180.Name = "TsDslrTime180"
        Me.TsDslrTime180.Size = New System.Drawing.Size(78, 22)
        Me.TsDslrTime180.Text = "180"
        '
        'TsDslrTime240
        '
        Me.TsDslrTime240.Name = "TsDslrTime240"
        Me.TsDslrTime240.Size = New System.Drawing.Size(78, 22)
        Me.TsDslrTime240.Text = "240"
        '
        'TsDslrTime480
        '
        Me.TsDslrTime480.Name = "TsDslrTime480"
        Me.TsDslrTime480.Size = New System.Drawing.Size(78, 22)
        Me.TsDslrTime480.Text = "480"
        '
        'BDslrSerieStart
        '
        Me.BDslrSerieStart.Location = New System.Drawing.Point(9, 197)
        Me.BDslrSerieStart.Name = "BDslrSerieStart"
        Me.BDslrSerieStart.Size = New System.Drawing.Size(75, 23)
        Me.BDslrSerieStart.TabIndex = 10
        Me.BDslrSerieStart.Text = "Start"
        Me.BDslrSerieStart.UseVisualStyleBackColor = True
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(6, 21)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(68, 13)
        Me.Label27.TabIndex = 1
        Me.Label27.Text = "Anzahl Bilder"
        '
        'NDslrSaveTime
        '
        Me.NDslrSaveTime.ContextMenuStrip = Me.CmDslrSaveTime
        Me.NDslrSaveTime.InterceptArrowKeys = False
        Me.NDslrSaveTime.Location = New System.Drawing.Point(123, 115)
        Me.NDslrSaveTime.Maximum = New Decimal(New Integer() {3600, 0, 0, 0})
        Me.NDslrSaveTime.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NDslrSaveTime.Name = "NDslrSaveTime"
        Me.NDslrSaveTime.Size = New System.Drawing.Size(55, 20)
        Me.NDslrSaveTime.TabIndex = 8
        Me.ToolTip1.SetToolTip(Me.NDslrSaveTime, "Sekunden")
        Me.NDslrSaveTime.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'CmDslrSaveTime
        '
        Me.CmDslrSaveTime.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CmDslrSaveTime5, Me.CmDslrSaveTime10, Me.CmDslrSaveTime20, Me.CmDslrSaveTime30, Me.CmDslrSaveTime60})
        Me.CmDslrSaveTime.Name = "CmLzb"
        Me.CmDslrSaveTime.ShowImageMargin = False
        Me.CmDslrSaveTime.Size = New System.Drawing.Size(73, 114)
        '
        'CmDslrSaveTime5
        '
        Me.CmDslrSaveTime5.Name = "CmDslrSaveTime5"
        Me.CmDslrSaveTime5.Size = New System.Drawing.Size(72, 22)
        Me.CmDslrSaveTime5.Text = "5"
        '
        'CmDslrSaveTime10
        '
        Me.CmDslrSaveTime10.Name = "CmDslrSaveTime10"
        Me.CmDslrSaveTime10.Size = New System.Drawing.Size(72, 22)
        Me.CmDslrSaveTime10.Text = "10"
        '
        'CmDslrSaveTime20
        '
        Me.CmDslrSaveTime20.Name = "CmDslrSaveTime20"
        Me.CmDslrSaveTime20.Size = New System.Drawing.Size(72, 22)
        Me.CmDslrSaveTime20.Text = "20"
        '
        'CmDslrSaveTime30
        '
        Me.CmDslrSaveTime30.Name = "CmDslrSaveTime30"
        Me.CmDslrSaveTime30.Size = New System.Drawing.Size(72, 22)
        Me.CmDslrSaveTime30.Text = "30"
        '
        'CmDslrSaveTime60
        '
        Me.CmDslrSaveTime60.Name = "CmDslrSaveTime60"
        Me.CmDslrSaveTime60.Size = New System.Drawing.Size(72, 22)
        Me.CmDslrSaveTime60.Text = "60"
        '
        'NDslrPic
        '
        Me.NDslrPic.ContextMenuStrip = Me.CmDslrPic
        Me.NDslrPic.InterceptArrowKeys = False
        Me.NDslrPic.Location = New System.Drawing.Point(123, 19)
        Me.NDslrPic.Maximum = New Decimal(New Integer() {200, 0, 0, 0})
        Me.NDslrPic.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NDslrPic.Name = "NDslrPic"
        Me.NDslrPic.Size = New System.Drawing.Size(55, 20)
        Me.NDslrPic.TabIndex = 1
        Me.NDslrPic.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'CmDslrPic
        '
        Me.CmDslrPic.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CmDslrPic1, Me.CmDslrPic5, Me.CmDslrPic10, Me.CmDslrPic20, Me.CmDslrPic50, Me.CmDslrPic100, Me.CmDslrPic200})
        Me.CmDslrPic.Name = "CmLzb"
        Me.CmDslrPic.ShowImageMargin = False
        Me.CmDslrPic.Size = New System.Drawing.Size(79, 158)
        '
        'CmDslrPic1
        '
        Me.CmDslrPic1.Name = "CmDslrPic1"
        Me.CmDslrPic1.Size = New System.Drawing.Size(78, 22)
        Me.CmDslrPic1.Text = "1"
        '
        'CmDslrPic5
        '
        Me.CmDslrPic5.Name = "CmDslrPic5"
        Me.CmDslrPic5.Size = New System.Drawing.Size(78, 22)
        Me.CmDslrPic5.Text = "5"
        '
        'CmDslrPic10
        '
        Me.CmDslrPic10.Name = "CmDslrPic10"
        Me.CmDslrPic10.Size = New System.Drawing.Size(78, 22)
        Me.CmDslrPic10.Text = "10"
        '
        'CmDslrPic20
        '
        Me.CmDslrPic20.Name = "CmDslrPic20"
        Me.CmDslrPic20.Size = New System.Drawing.Size(78, 22)
        Me.CmDslrPic20.Text = "20"
        '
        'CmDslrPic50
        '
        Me.CmDslrPic50.Name = "CmDslrPic50"
        Me.CmDslrPic50.Size = New System.Drawing.Size(78, 22)
        Me.CmDslrPic50.Text = "50"
        '
        'CmDslrPic100
        '
        Me.CmDslrPic100.Name = "CmDslrPic100"
        Me.CmDslrPic100.Size = New System.Drawing.Size(78, 22)
        Me.CmDslrPic100.Text = "100"
        '
        'CmDslrPic200
        '
        Me.CmDslrPic200.Name = "CmDslrPic200"
        Me.CmDslrPic200.Size = New System.Drawing.Size(78, 22)
        Me.CmDslrPic200.Text = "200"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(6, 117)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(86, 13)
        Me.Label29.TabIndex = 9
        Me.Label29.Text = "Zeit zum Sichern"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(6, 46)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(78, 13)
        Me.Label28.TabIndex = 2
        Me.Label28.Text = "Belichtungszeit"
        '
        'CbDslrRausch
        '
        Me.CbDslrRausch.AutoSize = True
        Me.CbDslrRausch.Checked = True
        Me.CbDslrRausch.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CbDslrRausch.Location = New System.Drawing.Point(9, 92)
        Me.CbDslrRausch.Name = "CbDslrRausch"
        Me.CbDslrRausch.Size = New System.Drawing.Size(132, 17)
        Me.CbDslrRausch.TabIndex = 7
        Me.CbDslrRausch.Text = "Rauschunterdrückung"
        Me.CbDslrRausch.UseVisualStyleBackColor = True
        '
        'CbDslrSpiegel
        '
        Me.CbDslrSpiegel.AutoSize = True
        Me.CbDslrSpiegel.Checked = True
        Me.CbDslrSpiegel.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CbDslrSpiegel.Location = New System.Drawing.Point(9, 68)
        Me.CbDslrSpiegel.Name = "CbDslrSpiegel"
        Me.CbDslrSpiegel.Size = New System.Drawing.Size(124, 17)
        Me.CbDslrSpiegel.TabIndex = 6
        Me.CbDslrSpiegel.Text = "Spiegelvorauslösung"
        Me.CbDslrSpiegel.UseVisualStyleBackColor = True
        '
        'TPGuide
        '
        Me.TPGuide.BackColor = System.Drawing.Color.Transparent
        Me.TPGuide.Controls.Add(Me.Label20)
        Me.TPGuide.Controls.Add(Me.lbAbwDe)
        Me.TPGuide.Controls.Add(Me.lbAbwRa)
        Me.TPGuide.Controls.Add(Me.LbAbweichung)
        Me.TPGuide.Controls.Add(Me.Label19)
        Me.TPGuide.Controls.Add(Me.lbGuide)
        Me.TPGuide.Controls.Add(Me.PbGuide)
        Me.TPGuide.Controls.Add(Me.GbGuiding)
        Me.TPGuide.Controls.Add(Me.NGuideSkala)
        Me.TPGuide.Location = New System.Drawing.Point(4, 22)
        Me.TPGuide.Name = "TPGuide"
        Me.TPGuide.Padding = New System.Windows.Forms.Padding(3)
        Me.TPGuide.Size = New System.Drawing.Size(339, 283)
        Me.TPGuide.TabIndex = 5
        Me.TPGuide.Text = "Guide"
        Me.ToolTip1.SetToolTip(Me.TPGuide, "Autoguiding")
        Me.TPGuide.UseVisualStyleBackColor = True
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(292, 262)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(39, 13)
        Me.Label20.TabIndex = 21
        Me.Label20.Text = "arcsec"
        '
        'lbAbwDe
        '
        Me.lbAbwDe.Location = New System.Drawing.Point(191, 262)
        Me.lbAbwDe.Name = "lbAbwDe"
        Me.lbAbwDe.Size = New System.Drawing.Size(41, 13)
        Me.lbAbwDe.TabIndex = 24
        Me.lbAbwDe.Text = "0"
        '
        'lbAbwRa
        '
        Me.lbAbwRa.Location = New System.Drawing.Point(127, 262)
        Me.lbAbwRa.Name = "lbAbwRa"
        Me.lbAbwRa.Size = New System.Drawing.Size(48, 13)
        Me.lbAbwRa.TabIndex = 23
        Me.lbAbwRa.Text = "0"
        '
        'LbAbweichung
        '
        Me.LbAbweichung.AutoSize = True
        Me.LbAbweichung.Location = New System.Drawing.Point(14, 262)
        Me.LbAbweichung.Name = "LbAbweichung"
        Me.LbAbweichung.Size = New System.Drawing.Size(111, 13)
        Me.LbAbweichung.TabIndex = 22
        Me.LbAbweichung.Text = "Abweichung (RA, DE)"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(292, 207)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(13, 13)
        Me.Label19.TabIndex = 21
        Me.Label19.Text = "0"
        '
        'lbGuide
        '
        Me.lbGuide.AutoSize = True
        Me.lbGuide.Location = New System.Drawing.Point(292, 240)
        Me.lbGuide.Name = "lbGuide"
        Me.lbGuide.Size = New System.Drawing.Size(16, 13)
        Me.lbGuide.TabIndex = 20
        Me.lbGuide.Text = "-3"
        '
        'PbGuide
        '
        Me.PbGuide.Location = New System.Drawing.Point(8, 172)
        Me.PbGuide.Name = "PbGuide"
        Me.PbGuide.Size = New System.Drawing.Size(277, 81)
        Me.PbGuide.TabIndex = 16
        Me.PbGuide.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PbGuide, "Rot = RA; Blau = DE")
        '
        'GbGuiding
        '
        Me.GbGuiding.BackColor = System.Drawing.SystemColors.Control
        Me.GbGuiding.Controls.Add(Me.NMitteln)
        Me.GbGuiding.Controls.Add(Me.Label37)
        Me.GbGuiding.Controls.Add(Me.NGuideNumPics)
        Me.GbGuiding.Controls.Add(Me.CbGuideExact)
        Me.GbGuiding.Controls.Add(Me.Label21)
        Me.GbGuiding.Controls.Add(Me.Label18)
        Me.GbGuiding.Controls.Add(Me.Label17)
        Me.GbGuiding.Controls.Add(Me.NGuideRadius)
        Me.GbGuiding.Controls.Add(Me.Label36)
        Me.GbGuiding.Controls.Add(Me.NDriftRa)
        Me.GbGuiding.Controls.Add(Me.Label35)
        Me.GbGuiding.Controls.Add(Me.Label34)
        Me.GbGuiding.Controls.Add(Me.NGuideFactorDec)
        Me.GbGuiding.Controls.Add(Me.NGuideFactorRa)
        Me.GbGuiding.Controls.Add(Me.Label33)
        Me.GbGuiding.Controls.Add(Me.Label22)
        Me.GbGuiding.Controls.Add(Me.NGuideTolDec)
        Me.GbGuiding.Controls.Add(Me.NGuideTolRa)
        Me.GbGuiding.Controls.Add(Me.Label10)
        Me.GbGuiding.Location = New System.Drawing.Point(8, 3)
        Me.GbGuiding.Name = "GbGuiding"
        Me.GbGuiding.Size = New System.Drawing.Size(320, 163)
        Me.GbGuiding.TabIndex = 0
        Me.GbGuiding.TabStop = False
        Me.GbGuiding.Text = "Einstellungen"
        '
        'NMitteln
        '
        Me.NMitteln.ContextMenuStrip = Me.CmGuideNumPics
        Me.NMitteln.Enabled = False
        Me.NMitteln.InterceptArrowKeys = False
        Me.NMitteln.Location = New System.Drawing.Point(122, 133)
        Me.NMitteln.Maximum = New Decimal(New Integer() {20, 0, 0, 0})
        Me.NMitteln.Name = "NMitteln"
        Me.NMitteln.Size = New System.Drawing.Size(60, 20)
        Me.NMitteln.TabIndex = 22
        '
        'CmGuideNumPics
        '
        Me.CmGuideNumPics.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CmGuidenumPics1, Me.CmGuidenumPics2, Me.CmGuidenumPics5, Me.CmGuidenumPics10, Me.CmGuidenumPics15, Me.CmGuidenumPics20, Me.CmGuidenumPics30, Me.CmGuidenumPics45})
        Me.CmGuideNumPics.Name = "CmLzb"
        Me.CmGuideNumPics.ShowImageMargin = False
        Me.CmGuideNumPics.Size = New System.Drawing.Size(73, 180)
        '
        'CmGuidenumPics1
        '
        Me.CmGuidenumPics1.Name = "CmGuidenumPics1"
        Me.CmGuidenumPics1.Size = New System.Drawing.Size(72, 22)
        Me.CmGuidenumPics1.Text = "1"
        '
        'CmGuidenumPics2
        '
        Me.CmGuidenumPics2.Name = "CmGuidenumPics2"
        Me.CmGuidenumPics2.Size = New System.Drawing.Size(72, 22)
        Me.CmGuidenumPics2.Text = "2"
        '
        'CmGuidenumPics5
        '
        Me.CmGuidenumPics5.Name = "CmGuidenumPics5"
        Me.CmGuidenumPics5.Size = New System.Drawing.Size(72, 22)
        Me.CmGuidenumPics5.Text = "5"
        '
        'CmGuidenumPics10
        '
        Me.CmGuidenumPics10.Name = "CmGuidenumPics10"
        Me.CmGuidenumPics10.Size = New System.Drawing.Size(72, 22)
        Me.CmGuidenumPics10.Text = "10"
        '
        'CmGuidenumPics15
        '
        Me.CmGuidenumPics15.Name = "CmGuidenumPics15"
        Me.CmGuidenumPics15.Size = New System.Drawing.Size(72, 22)
        Me.CmGuidenumPics15.Text = "15"
        '
        'CmGuidenumPics20
        '
        Me.CmGuidenumPics20.Name = "CmGuidenumPics20"
        Me.CmGuidenumPics20.Size = New System.Drawing.Size(72, 22)
        Me.CmGuidenumPics20.Text = "20"
        '
        'CmGuidenumPics30
        '
        Me.CmGuidenumPics30.Name = "CmGuidenumPics30"
        Me.CmGuidenumPics30.Size = New System.Drawing.Size(72, 22)
        Me.CmGuidenumPics30.Text = "30"
        '
        'CmGuidenumPics45
        '
        Me.CmGuidenumPics45.Name = "CmGuidenumPics45"
        Me.CmGuidenumPics45.Size = New System.Drawing.Size(72, 22)
        Me.CmGuidenumPics45.Text = "45"
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Location = New System.Drawing.Point(7, 135)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(38, 13)
        Me.Label37.TabIndex = 21
        Me.Label37.Text = "Mitteln"
        '
        'NGuideNumPics
        '
        Me.NGuideNumPics.ContextMenuStrip = Me.CmGuideNumPics
        Me.NGuideNumPics.InterceptArrowKeys = False
        Me.NGuideNumPics.Location = New System.Drawing.Point(122, 109)
        Me.NGuideNumPics.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NGuideNumPics.Name = "NGuideNumPics"
        Me.NGuideNumPics.Size = New System.Drawing.Size(60, 20)
        Me.NGuideNumPics.TabIndex = 4
        Me.NGuideNumPics.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'CbGuideExact
        '
        Me.CbGuideExact.AutoSize = True
        Me.CbGuideExact.Location = New System.Drawing.Point(10, 19)
        Me.CbGuideExact.Name = "CbGuideExact"
        Me.CbGuideExact.Size = New System.Drawing.Size(88, 17)
        Me.CbGuideExact.TabIndex = 20
        Me.CbGuideExact.Text = "Guiding aktiv"
        Me.CbGuideExact.UseVisualStyleBackColor = True
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(7, 111)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(103, 13)
        Me.Label21.TabIndex = 3
        Me.Label21.Text = "Nach Anzahl Bildern"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(187, 88)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(39, 13)
        Me.Label18.TabIndex = 2
        Me.Label18.Text = "arcsec"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(7, 88)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(57, 13)
        Me.Label17.TabIndex = 0
        Me.Label17.Text = "Suchweite"
        Me.ToolTip1.SetToolTip(Me.Label17, "Radius")
        '
        'NGuideRadius
        '
        Me.NGuideRadius.ContextMenuStrip = Me.CmGuideRadius
        Me.NGuideRadius.InterceptArrowKeys = False
        Me.NGuideRadius.Location = New System.Drawing.Point(122, 86)
        Me.NGuideRadius.Maximum = New Decimal(New Integer() {120, 0, 0, 0})
        Me.NGuideRadius.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NGuideRadius.Name = "NGuideRadius"
        Me.NGuideRadius.Size = New System.Drawing.Size(60, 20)
        Me.NGuideRadius.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.NGuideRadius, "Radius")
        Me.NGuideRadius.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'CmGuideRadius
        '
        Me.CmGuideRadius.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CmGuideRadius10, Me.CmGuideRadius20, Me.CmGuideRadius30, Me.CmGuideRadius40, Me.CmGuideRadius50, Me.CmGuideRadius60, Me.CmGuideRadius70, Me.CmGuideRadius80, Me.CmGuideRadius90})
        Me.CmGuideRadius.Name = "CmLzb"
        Me.CmGuideRadius.ShowImageMargin = False
        Me.CmGuideRadius.Size = New System.Drawing.Size(73, 202)
        '
        'CmGuideRadius10
        '
        Me.CmGuideRadius10.Name = "CmGuideRadius10"
        Me.CmGuideRadius10.Size = New System.Drawing.Size(72, 22)
        Me.CmGuideRadius10.Text = "10"
        '
        'CmGuideRadius20
        '
        Me.CmGuideRadius20.Name = "CmGuideRadius20"
        Me.CmGuideRadius20.Size = New System.Drawing.Size(72, 22)
        Me.CmGuideRadius20.Text = "20"
        '
        'CmGuideRadius30
        '
        Me.CmGuideRadius30.Name = "CmGuideRadius30"
        Me.CmGuideRadius30.Size = New System.Drawing.Size(72, 22)
        Me.CmGuideRadius30.Text = "30"
        '
        'CmGuideRadius40
        '
        Me.CmGuideRadius40.Name = "CmGuideRadius40"
        Me.CmGuideRadius40.Size = New System.Drawing.Size(72, 22)
        Me.CmGuideRadius40.Text = "40"
        '
        'CmGuideRadius50
        '
        Me.CmGuideRadius50.Name = "CmGuideRadius50"
        Me.CmGuideRadius50.Size = New System.Drawing.Size(72, 22)
        Me.CmGuideRadius50.Text = "50"
        '
        'CmGuideRadius60
        '
        Me.CmGuideRadius60.Name = "CmGuideRadius60"
        Me.CmGuideRadius60.Size = New System.Drawing.Size(72, 22)
        Me.CmGuideRadius60.Text = "60"
        '
        'CmGuideRadius70
        '
        Me.CmGuideRadius70.Name = "CmGuideRadius70"
        Me.CmGuideRadius70.Size = New System.Drawing.Size(72, 22)
        Me.CmGuideRadius70.Text = "70"
        '
        'CmGuideRadius80
        '
        Me.CmGuideRadius80.Name = "CmGuideRadius80"
        Me.CmGuideRadius80.Size = New System.Drawing.Size(72, 22)
        Me.CmGuideRadius80.Text = "80"
        '
        'CmGuideRadius90
        '
        Me.CmGuideRadius90.Name = "CmGuideRadius90"
        Me.CmGuideRadius90.Size = New System.Drawing.Size(72, 22)
        Me.CmGuideRadius90.Text = "90"
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Location = New System.Drawing.Point(208, 135)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(92, 13)
        Me.Label36.TabIndex = 15
        Me.Label36.Text = "arcsec pro Minute"
        Me.Label36.Visible = False
        '
        'NDriftRa
        '
        Me.NDriftRa.DecimalPlaces = 1
        Me.NDriftRa.Increment = New Decimal(New Integer() {2, 0, 0, 65536})
        Me.NDriftRa.InterceptArrowKeys = False
        Me.NDriftRa.Location = New System.Drawing.Point(237, 104)
        Me.NDriftRa.Maximum = New Decimal(New Integer() {30, 0, 0, 0})
        Me.NDriftRa.Minimum = New Decimal(New Integer() {30, 0, 0, -2147483648})
        Me.NDriftRa.Name = "NDriftRa"
        Me.NDriftRa.Size = New System.Drawing.Size(60, 20)
        Me.NDriftRa.TabIndex = 14
        Me.ToolTip1.SetToolTip(Me.NDriftRa, "Drift in RA (arcsec pro min)")
        Me.NDriftRa.Visible = False
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(218, 19)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(82, 13)
        Me.Label35.TabIndex = 13
        Me.Label35.Text = "Leitrohr-Drift RA"
        Me.ToolTip1.SetToolTip(Me.Label35, "Drift in arcsec pro min")
        Me.Label35.Visible = False
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(246, 65)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(43, 13)
        Me.Label34.TabIndex = 12
        Me.Label34.Text = "RA, DE"
        '
        'NGuideFactorDec
        '
        Me.NGuideFactorDec.DecimalPlaces = 2
        Me.NGuideFactorDec.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.NGuideFactorDec.InterceptArrowKeys = False
        Me.NGuideFactorDec.Location = New System.Drawing.Point(186, 63)
        Me.NGuideFactorDec.Maximum = New Decimal(New Integer() {15, 0, 0, 65536})
        Me.NGuideFactorDec.Name = "NGuideFactorDec"
        Me.NGuideFactorDec.Size = New System.Drawing.Size(60, 20)
        Me.NGuideFactorDec.TabIndex = 11
        Me.ToolTip1.SetToolTip(Me.NGuideFactorDec, "Die Stärke gibt an, wie stark die Abweichung vom Zielpunkt ausgeglichen wird")
        Me.NGuideFactorDec.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'NGuideFactorRa
        '
        Me.NGuideFactorRa.DecimalPlaces = 2
        Me.NGuideFactorRa.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.NGuideFactorRa.InterceptArrowKeys = False
        Me.NGuideFactorRa.Location = New System.Drawing.Point(122, 63)
        Me.NGuideFactorRa.Maximum = New Decimal(New Integer() {15, 0, 0, 65536})
        Me.NGuideFactorRa.Minimum = New Decimal(New Integer() {5, 0, 0, 65536})
        Me.NGuideFactorRa.Name = "NGuideFactorRa"
        Me.NGuideFactorRa.Size = New System.Drawing.Size(60, 20)
        Me.NGuideFactorRa.TabIndex = 6
        Me.ToolTip1.SetToolTip(Me.NGuideFactorRa, "Die Stärke gibt an, wie stark die Abweichung vom Zielpunkt ausgeglichen wird")
        Me.NGuideFactorRa.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(6, 65)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(67, 13)
        Me.Label33.TabIndex = 5
        Me.Label33.Text = "Aggressivität"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(246, 41)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(39, 13)
        Me.Label22.TabIndex = 5
        Me.Label22.Text = "arcsec"
        '
        'NGuideTolDec
        '
        Me.NGuideTolDec.DecimalPlaces = 1
        Me.NGuideTolDec.Increment = New Decimal(New Integer() {5, 0, 0, 65536})
        Me.NGuideTolDec.InterceptArrowKeys = False
        Me.NGuideTolDec.Location = New System.Drawing.Point(186, 39)
        Me.NGuideTolDec.Name = "NGuideTolDec"
        Me.NGuideTolDec.Size = New System.Drawing.Size(60, 20)
        Me.NGuideTolDec.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.NGuideTolDec, "Halbmesser")
        '
        'NGuideTolRa
        '
        Me.NGuideTolRa.DecimalPlaces = 1
        Me.NGuideTolRa.Increment = New Decimal(New Integer() {5, 0, 0, 65536})
        Me.NGuideTolRa.InterceptArrowKeys = False
        Me.NGuideTolRa.Location = New System.Drawing.Point(122, 39)
        Me.NGuideTolRa.Name = "NGuideTolRa"
        Me.NGuideTolRa.Size = New System.Drawing.Size(60, 20)
        Me.NGuideTolRa.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.NGuideTolRa, "Halbmesser")
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(7, 41)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(93, 13)
        Me.Label10.TabIndex = 2
        Me.Label10.Text = "Toleranz (RA, DE)"
        Me.ToolTip1.SetToolTip(Me.Label10, "Halbmesser")
        '
        'NGuideSkala
        '
        Me.NGuideSkala.Location = New System.Drawing.Point(295, 172)
        Me.NGuideSkala.Maximum = New Decimal(New Integer() {9, 0, 0, 0})
        Me.NGuideSkala.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NGuideSkala.Name = "NGuideSkala"
        Me.NGuideSkala.Size = New System.Drawing.Size(33, 20)
        Me.NGuideSkala.TabIndex = 18
        Me.ToolTip1.SetToolTip(Me.NGuideSkala, "Anzeigeumfang in Bogensekunden")
        Me.NGuideSkala.Value = New Decimal(New Integer() {3, 0, 0, 0})
        '
        'Speed
        '
        Me.Speed.BackColor = System.Drawing.Color.Transparent
        Me.Speed.Controls.Add(Me.N_Hub)
        Me.Speed.Controls.Add(Me.Label2)
        Me.Speed.Controls.Add(Me.TB_Speed)
        Me.Speed.Controls.Add(Me.Label1)
        Me.Speed.Controls.Add(Me.GroupBox2)
        Me.Speed.Location = New System.Drawing.Point(4, 22)
        Me.Speed.Name = "Speed"
        Me.Speed.Padding = New System.Windows.Forms.Padding(3)
        Me.Speed.Size = New System.Drawing.Size(339, 283)
        Me.Speed.TabIndex = 1
        Me.Speed.Text = "Auszug einstellen"
        Me.ToolTip1.SetToolTip(Me.Speed, "Auszug kalibrieren")
        Me.Speed.UseVisualStyleBackColor = True
        '
        'N_Hub
        '
        Me.N_Hub.DecimalPlaces = 2
        Me.N_Hub.InterceptArrowKeys = False
        Me.N_Hub.Location = New System.Drawing.Point(213, 42)
        Me.N_Hub.Minimum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.N_Hub.Name = "N_Hub"
        Me.N_Hub.Size = New System.Drawing.Size(109, 20)
        Me.N_Hub.TabIndex = 3
        Me.N_Hub.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.N_Hub.Value = New Decimal(New Integer() {30, 0, 0, 0})
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(9, 44)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(148, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Hub für eine Umdrehung (mm)"
        '
        'TB_Speed
        '
        Me.TB_Speed.Location = New System.Drawing.Point(213, 15)
        Me.TB_Speed.Name = "TB_Speed"
        Me.TB_Speed.ReadOnly = True
        Me.TB_Speed.Size = New System.Drawing.Size(109, 20)
        Me.TB_Speed.TabIndex = 1
        Me.TB_Speed.TabStop = False
        Me.TB_Speed.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(9, 18)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(154, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Dauer für eine Umdrehung (ms)"
        '
        'PC_Notiz
        '
        Me.PC_Notiz.EnableRaisingEvents = True
        Me.PC_Notiz.StartInfo.Domain = ""
        Me.PC_Notiz.StartInfo.FileName = "wordpad.exe"
        Me.PC_Notiz.StartInfo.LoadUserProfile = False
        Me.PC_Notiz.StartInfo.Password = Nothing
        Me.PC_Notiz.StartInfo.StandardErrorEncoding = Nothing
        Me.PC_Notiz.StartInfo.StandardOutputEncoding = Nothing
        Me.PC_Notiz.StartInfo.UserName = ""
        Me.PC_Notiz.StartInfo.WorkingDirectory = "%HOMEDRIVE%%HOMEPATH%"
        Me.PC_Notiz.SynchronizingObject = Me
        '
        'PrSkyMap
        '
        Me.PrSkyMap.EnableRaisingEvents = True
        Me.PrSkyMap.StartInfo.Domain = ""
        Me.PrSkyMap.StartInfo.LoadUserProfile = False
        Me.PrSkyMap.StartInfo.Password = Nothing
        Me.PrSkyMap.StartInfo.StandardErrorEncoding = Nothing
        Me.PrSkyMap.StartInfo.StandardOutputEncoding = Nothing
        Me.PrSkyMap.StartInfo.UserName = ""
        Me.PrSkyMap.StartInfo.WindowStyle = System.Diagnostics.ProcessWindowStyle.Maximized
        Me.PrSkyMap.SynchronizingObject = Me
        '
        'PB_Focus
        '
        Me.PB_Focus.Location = New System.Drawing.Point(4, 362)
        Me.PB_Focus.Name = "PB_Focus"
        Me.PB_Focus.Size = New System.Drawing.Size(342, 10)
        Me.PB_Focus.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.PB_Focus, "Fortschritt der Bewegung")
        '
        'PrintDialog1
        '
        Me.PrintDialog1.Document = Me.Printdocument1
        Me.PrintDialog1.UseEXDialog = True
        '
        'Printdocument1
        '
        Me.Printdocument1.DocumentName = "Fokuspokus"
        '
        'SerialPortMont
        '
        Me.SerialPortMont.ReadTimeout = 1000
        '
        'TimerDeklination
        '
        Me.TimerDeklination.Interval = 6000
        '
        'PrPlanetarium
        '
        Me.PrPlanetarium.EnableRaisingEvents = True
        Me.PrPlanetarium.StartInfo.Domain = ""
        Me.PrPlanetarium.StartInfo.LoadUserProfile = False
        Me.PrPlanetarium.StartInfo.Password = Nothing
        Me.PrPlanetarium.StartInfo.StandardErrorEncoding = Nothing
        Me.PrPlanetarium.StartInfo.StandardOutputEncoding = Nothing
        Me.PrPlanetarium.StartInfo.UserName = ""
        Me.PrPlanetarium.SynchronizingObject = Me
        '
        'FolderBrowserDialog
        '
        Me.FolderBrowserDialog.Description = "Bitte wählen Sie einen Ordner zum Abspeichern der Daten aus"
        '
        'PrExplore
        '
        Me.PrExplore.StartInfo.Domain = ""
        Me.PrExplore.StartInfo.FileName = "C:\WINDOWS\explorer.exe"
        Me.PrExplore.StartInfo.LoadUserProfile = False
        Me.PrExplore.StartInfo.Password = Nothing
        Me.PrExplore.StartInfo.StandardErrorEncoding = Nothing
        Me.PrExplore.StartInfo.StandardOutputEncoding = Nothing
        Me.PrExplore.StartInfo.UserName = ""
        Me.PrExplore.SynchronizingObject = Me
        '
        'PrHelp
        '
        Me.PrHelp.StartInfo.Domain = ""
        Me.PrHelp.StartInfo.LoadUserProfile = False
        Me.PrHelp.StartInfo.Password = Nothing
        Me.PrHelp.StartInfo.StandardErrorEncoding = Nothing
        Me.PrHelp.StartInfo.StandardOutputEncoding = Nothing
        Me.PrHelp.StartInfo.UserName = ""
        Me.PrHelp.SynchronizingObject = Me
        '
        'TimerPecTraining
        '
        Me.TimerPecTraining.Interval = 1000
        '
        'TimerDslrTime
        '
        Me.TimerDslrTime.SynchronizingObject = Me
        '
        'TimerDslrRausch
        '
        Me.TimerDslrRausch.SynchronizingObject = Me
        '
        'TimerDslrSave
        '
        Me.TimerDslrSave.SynchronizingObject = Me
        '
        'TimerDslrCountDown
        '
        Me.TimerDslrCountDown.Interval = 1000
        '
        'TimerMoonTrack
        '
        Me.TimerMoonTrack.Interval = 35000
        '
        'TimerS
        '
        Me.TimerS.Interval = 35000
        '
        'TimerN
        '
        Me.TimerN.Interval = 35000
        '
        'TimerE
        '
        Me.TimerE.Interval = 35000
        '
        'TimerW
        '
        Me.TimerW.Interval = 35000
        '
        'TimerVersionCheck
        '
        Me.TimerVersionCheck.Interval = 10000
        '
        'PrSupport
        '
        Me.PrSupport.StartInfo.Domain = ""
        Me.PrSupport.StartInfo.FileName = "http://forum.example/support.html"
        Me.PrSupport.StartInfo.LoadUserProfile = False
        Me.PrSupport.StartInfo.Password = Nothing
        Me.PrSupport.StartInfo.StandardErrorEncoding = Nothing
        Me.PrSupport.StartInfo.StandardOutputEncoding = Nothing
        Me.PrSupport.StartInfo.UserName = ""
        Me.PrSupport.SynchronizingObject = Me
        '
        'Mainform
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(346, 408)
        Me.Controls.Add(Me.PB_Focus)
        Me.Controls.Add(Me.ToolStripContainer1)
        Me.Controls.Add(Me.Tabstrip)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.PB_Focusposition)
        Me.Controls.Add(Me.MenuStrip)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.HelpButton = True
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MainMenuStrip = Me.MenuStrip
        Me.MaximizeBox = False
        Me.Name = "Mainform"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Fokuspokus"
        Me.MenuStrip.ResumeLayout(False)
        Me.MenuStrip.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.GB_FokusImpuls.ResumeLayout(False)
        Me.GB_FokusImpuls.PerformLayout()
        CType(Me.N_Focustime, System.ComponentModel.ISupportInitialize).EndInit()
        Me.CmFocusTime.ResumeLayout(False)
        Me.GB_Position.ResumeLayout(False)
        Me.GB_Position.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ToolStripContainer1.TopToolStripPanel.ResumeLayout(False)
        Me.ToolStripContainer1.ResumeLayout(False)
        Me.ToolStripContainer1.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ContextMenuFokuspunkte.ResumeLayout(False)
        CType(Me.TimerFocus, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Tabstrip.ResumeLayout(False)
        Me.Focuspoints.ResumeLayout(False)
        Me.TP_Focus.ResumeLayout(False)
        Me.GB_Focus.ResumeLayout(False)
        Me.Gb_Guide.ResumeLayout(False)
        Me.Gb_Guide.PerformLayout()
        CType(Me.N_GuideWidth, System.ComponentModel.ISupportInitialize).EndInit()
        Me.CmGuideWidth.ResumeLayout(False)
        CType(Me.N_GuidePulse, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TpAufnahme.ResumeLayout(False)
        Me.GbPano.ResumeLayout(False)
        Me.GbPano.PerformLayout()
        CType(Me.NPanoOverlap, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NPanoCount, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GbVRecVideos.ResumeLayout(False)
        Me.GbVRecVideos.PerformLayout()
        CType(Me.NVRecNrFrame, System.ComponentModel.ISupportInitialize).EndInit()
        Me.CmVRecNrFrame.ResumeLayout(False)
        CType(Me.NVRecNrVid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GbVRecPics.ResumeLayout(False)
        Me.GbVRecPics.PerformLayout()
        CType(Me.NLzbTime, System.ComponentModel.ISupportInitialize).EndInit()
        Me.CmLzbTime.ResumeLayout(False)
        CType(Me.NVrecNrPic, System.ComponentModel.ISupportInitialize).EndInit()
        Me.CmVrecNrPic.ResumeLayout(False)
        Me.TPDslr.ResumeLayout(False)
        Me.TPDslr.PerformLayout()
        Me.GbDslrSerie.ResumeLayout(False)
        Me.GbDslrSerie.PerformLayout()
        CType(Me.NDslrTime, System.ComponentModel.ISupportInitialize).EndInit()
        Me.CmDslrTime.ResumeLayout(False)
        CType(Me.NDslrSaveTime, System.ComponentModel.ISupportInitialize).EndInit()
        Me.CmDslrSaveTime.ResumeLayout(False)
        CType(Me.NDslrPic, System.ComponentModel.ISupportInitialize).EndInit()
        Me.CmDslrPic.ResumeLayout(False)
        Me.TPGuide.ResumeLayout(False)
        Me.TPGuide.PerformLayout()
        CType(Me.PbGuide, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GbGuiding.ResumeLayout(False)
        Me.GbGuiding.PerformLayout()
        CType(Me.NMitteln, System.ComponentModel.ISupportInitialize).EndInit()
        Me.CmGuideNumPics.ResumeLayout(False)
        CType(Me.NGuideNumPics, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NGuideRadius, System.ComponentModel.ISupportInitialize).EndInit()
        Me.CmGuideRadius.ResumeLayout(False)
        CType(Me.NDriftRa, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NGuideFactorDec, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NGuideFactorRa, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NGuideTolDec, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NGuideTolRa, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NGuideSkala, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Speed.ResumeLayout(False)
        Me.Speed.PerformLayout()
        CType(Me.N_Hub, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TimerDslrTime, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TimerDslrRausch, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TimerDslrSave, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
