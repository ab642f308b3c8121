<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormOptions
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormOptions))
        Me.B_OK = New System.Windows.Forms.Button()
        Me.B_Cancel = New System.Windows.Forms.Button()
        Me.ColorDialog = New System.Windows.Forms.ColorDialog()
        Me.B_Default = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.GB_Lpt = New System.Windows.Forms.GroupBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.CbModell = New System.Windows.Forms.ComboBox()
        Me.CB_Direction = New System.Windows.Forms.CheckBox()
        Me.cbPulseGuide = New System.Windows.Forms.CheckBox()
        Me.CbMcu8x = New System.Windows.Forms.CheckBox()
        Me.NLptxAdrMont = New System.Windows.Forms.NumericUpDown()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.cbPortMont = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.PinIn = New System.Windows.Forms.NumericUpDown()
        Me.PinOut = New System.Windows.Forms.NumericUpDown()
        Me.Coloractive = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.CbLanguage = New System.Windows.Forms.ComboBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TbUmrechnungstip = New System.Windows.Forms.TextBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.N_RaSpiel = New System.Windows.Forms.NumericUpDown()
        Me.N_Barlow = New System.Windows.Forms.NumericUpDown()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.N_DecSpiel = New System.Windows.Forms.NumericUpDown()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.N_Fokusspiel = New System.Windows.Forms.NumericUpDown()
        Me.N_Brennweite = New System.Windows.Forms.NumericUpDown()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.N_PixelKamera = New System.Windows.Forms.NumericUpDown()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.N_PixelDSLR = New System.Windows.Forms.NumericUpDown()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.N_PixelWebcam = New System.Windows.Forms.NumericUpDown()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.TbDslr = New System.Windows.Forms.TextBox()
        Me.TbWebcam = New System.Windows.Forms.TextBox()
        Me.OpenFileDialog = New System.Windows.Forms.OpenFileDialog()
        Me.BDslr = New System.Windows.Forms.Button()
        Me.BWebcam = New System.Windows.Forms.Button()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.CbPortDslr = New System.Windows.Forms.ComboBox()
        Me.CbDcraw = New System.Windows.Forms.ComboBox()
        Me.NPinLzbMode = New System.Windows.Forms.NumericUpDown()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.CbWcRaw = New System.Windows.Forms.ComboBox()
        Me.CbExif = New System.Windows.Forms.CheckBox()
        Me.B_Load = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.btSave = New System.Windows.Forms.Button()
        Me.LbPin2 = New System.Windows.Forms.Label()
        Me.LbPin3 = New System.Windows.Forms.Label()
        Me.LbPin1 = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.BWebcamOrdner = New System.Windows.Forms.Button()
        Me.TbWebcamOrdner = New System.Windows.Forms.TextBox()
        Me.BDslrOrdner = New System.Windows.Forms.Button()
        Me.TbDslrOrdner = New System.Windows.Forms.TextBox()
        Me.BPlanetarium = New System.Windows.Forms.Button()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.TbPlanetarium = New System.Windows.Forms.TextBox()
        Me.FolderBrowserDialog = New System.Windows.Forms.FolderBrowserDialog()
        Me.GbWebcamLzb = New System.Windows.Forms.GroupBox()
        Me.CbLzbComExp = New System.Windows.Forms.ComboBox()
        Me.CbLzbComModeOn = New System.Windows.Forms.ComboBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.NLzbWait = New System.Windows.Forms.NumericUpDown()
        Me.NPinLzb = New System.Windows.Forms.NumericUpDown()
        Me.NPortAdrLzb = New System.Windows.Forms.NumericUpDown()
        Me.CbPortLzb = New System.Windows.Forms.ComboBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.CbDslrComPortMode = New System.Windows.Forms.ComboBox()
        Me.NDslrPin = New System.Windows.Forms.NumericUpDown()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.NDslrPortAdr = New System.Windows.Forms.NumericUpDown()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.OfdSettings = New System.Windows.Forms.OpenFileDialog()
        Me.tcOptions = New System.Windows.Forms.TabControl()
        Me.tbSteuerung = New System.Windows.Forms.TabPage()
        Me.tbTeleskop = New System.Windows.Forms.TabPage()
        Me.TbKamera = New System.Windows.Forms.TabPage()
        Me.SaveFileDialog = New System.Windows.Forms.SaveFileDialog()
        Me.SerialPort = New System.IO.Ports.SerialPort(Me.components)
        Me.GB_Lpt.SuspendLayout()
        CType(Me.NLptxAdrMont, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PinIn, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PinOut, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.N_RaSpiel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.N_Barlow, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.N_DecSpiel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.N_Fokusspiel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.N_Brennweite, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.N_PixelKamera, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.N_PixelDSLR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.N_PixelWebcam, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NPinLzbMode, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        Me.GbWebcamLzb.SuspendLayout()
        CType(Me.NLzbWait, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NPinLzb, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NPortAdrLzb, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox4.SuspendLayout()
        CType(Me.NDslrPin, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NDslrPortAdr, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tcOptions.SuspendLayout()
        Me.tbSteuerung.SuspendLayout()
        Me.tbTeleskop.SuspendLayout()
        Me.TbKamera.SuspendLayout()
        Me.SuspendLayout()
        '
        'B_OK
        '
        Me.B_OK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.B_OK.Location = New System.Drawing.Point(12, 522)
        Me.B_OK.Name = "B_OK"
        Me.B_OK.Size = New System.Drawing.Size(92, 23)
        Me.B_OK.TabIndex = 5
        Me.B_OK.Text = "OK"
        Me.ToolTip.SetToolTip(Me.B_OK, "Einstellungen übernehmen")
        Me.B_OK.UseVisualStyleBackColor = True
        '
        'B_Cancel
        '
        Me.B_Cancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.B_Cancel.Location = New System.Drawing.Point(110, 522)
        Me.B_Cancel.Name = "B_Cancel"
        Me.B_Cancel.Size = New System.Drawing.Size(96, 23)
        Me.B_Cancel.TabIndex = 6
        Me.B_Cancel.Text = "Abbrechen"
        Me.ToolTip.SetToolTip(Me.B_Cancel, "Änderungen nicht übernehmen")
        Me.B_Cancel.UseVisualStyleBackColor = True
        '
        'B_Default
        '
        Me.B_Default.Location = New System.Drawing.Point(212, 496)
        Me.B_Default.Name = "B_Default"
        Me.B_Default.Size = New System.Drawing.Size(89, 23)
        Me.B_Default.TabIndex = 7
        Me.B_Default.Text = "Default"
        Me.ToolTip.SetToolTip(Me.B_Default, "Standardeinstellungen laden")
        Me.B_Default.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(6, 45)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(158, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "LPT-PIN zum Auszug ausfahren"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(6, 69)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(155, 13)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "LPT-PIN zum Auszug einfahren"
        '
        'GB_Lpt
        '
        Me.GB_Lpt.Controls.Add(Me.Label33)
        Me.GB_Lpt.Controls.Add(Me.CbModell)
        Me.GB_Lpt.Controls.Add(Me.CB_Direction)
        Me.GB_Lpt.Controls.Add(Me.cbPulseGuide)
        Me.GB_Lpt.Controls.Add(Me.CbMcu8x)
        Me.GB_Lpt.Controls.Add(Me.NLptxAdrMont)
        Me.GB_Lpt.Controls.Add(Me.Label12)
        Me.GB_Lpt.Controls.Add(Me.cbPortMont)
        Me.GB_Lpt.Controls.Add(Me.Label4)
        Me.GB_Lpt.Controls.Add(Me.PinIn)
        Me.GB_Lpt.Controls.Add(Me.PinOut)
        Me.GB_Lpt.Controls.Add(Me.Label2)
        Me.GB_Lpt.Controls.Add(Me.Label3)
        Me.GB_Lpt.Location = New System.Drawing.Point(6, 6)
        Me.GB_Lpt.Name = "GB_Lpt"
        Me.GB_Lpt.Size = New System.Drawing.Size(303, 224)
        Me.GB_Lpt.TabIndex = 1
        Me.GB_Lpt.TabStop = False
        Me.GB_Lpt.Text = "Teleskopsteuerung"
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(6, 119)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(38, 13)
        Me.Label33.TabIndex = 12
        Me.Label33.Text = "Modell"
        '
        'CbModell
        '
        Me.CbModell.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbModell.FormattingEnabled = True
        Me.CbModell.Items.AddRange(New Object() {"MCU Update oder LittleFoot (Rajiva)", "LX200 Classic"})
        Me.CbModell.Location = New System.Drawing.Point(88, 116)
        Me.CbModell.Name = "CbModell"
        Me.CbModell.Size = New System.Drawing.Size(160, 21)
        Me.CbModell.TabIndex = 11
        '
        'CB_Direction
        '
        Me.CB_Direction.AutoSize = True
        Me.CB_Direction.Location = New System.Drawing.Point(9, 191)
        Me.CB_Direction.Name = "CB_Direction"
        Me.CB_Direction.Size = New System.Drawing.Size(183, 17)
        Me.CB_Direction.TabIndex = 8
        Me.CB_Direction.Text = "Lx200 Fokus Richtung umkehren"
        Me.CB_Direction.UseVisualStyleBackColor = True
        '
        'cbPulseGuide
        '
        Me.cbPulseGuide.AutoSize = True
        Me.cbPulseGuide.Checked = True
        Me.cbPulseGuide.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbPulseGuide.Location = New System.Drawing.Point(9, 166)
        Me.cbPulseGuide.Name = "cbPulseGuide"
        Me.cbPulseGuide.Size = New System.Drawing.Size(171, 17)
        Me.cbPulseGuide.TabIndex = 10
        Me.cbPulseGuide.Text = "Lx200 Pulse Guide verwenden"
        Me.ToolTip.SetToolTip(Me.cbPulseGuide, "Ja für MCU und leistungsfähige Steuerungen." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "In diesem Fall bestimmt die Montierungssteuerung" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "die Dauer der Bewegung, ansonsten der PC.  ")
        Me.cbPulseGuide.UseVisualStyleBackColor = True
        '
        'CbMcu8x
        '
        Me.CbMcu8x.AutoSize = True
        Me.CbMcu8x.Location = New System.Drawing.Point(9, 141)
        Me.CbMcu8x.Name = "CbMcu8x"
        Me.CbMcu8x.Size = New System.Drawing.Size(191, 17)
        Me.CbMcu8x.TabIndex = 9
        Me.CbMcu8x.Text = "Korrektur MCU Geschwindigkeit 8x"
        Me.ToolTip.SetToolTip(Me.CbMcu8x, "Bei 8x Geschwindigkeit führt MCU 3.59 nicht gleichzeitig nach. Ankreuzen behebt dieses Problem.")
        Me.CbMcu8x.UseVisualStyleBackColor = True
        '
        'NLptxAdrMont
        '
        Me.NLptxAdrMont.Hexadecimal = True
        Me.NLptxAdrMont.Location = New System.Drawing.Point(162, 90)
        Me.NLptxAdrMont.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.NLptxAdrMont.Name = "NLptxAdrMont"
        Me.NLptxAdrMont.Size = New System.Drawing.Size(86, 20)
        Me.NLptxAdrMont.TabIndex = 7
        Me.NLptxAdrMont.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(6, 21)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(73, 13)
        Me.Label12.TabIndex = 0
        Me.Label12.Text = "Port Teleskop"
        '
        'cbPortMont
        '
        Me.cbPortMont.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbPortMont.FormattingEnabled = True
        Me.cbPortMont.Location = New System.Drawing.Point(162, 17)
        Me.cbPortMont.Name = "cbPortMont"
        Me.cbPortMont.Size = New System.Drawing.Size(86, 21)
        Me.cbPortMont.TabIndex = 1
        Me.cbPortMont.TabStop = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(6, 93)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(116, 13)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "Adresse für LPTx (Hex)"
        '
        'PinIn
        '
        Me.PinIn.Location = New System.Drawing.Point(207, 67)
        Me.PinIn.Maximum = New Decimal(New Integer() {9, 0, 0, 0})
        Me.PinIn.Minimum = New Decimal(New Integer() {2, 0, 0, 0})
        Me.PinIn.Name = "PinIn"
        Me.PinIn.Size = New System.Drawing.Size(41, 20)
        Me.PinIn.TabIndex = 5
        Me.PinIn.Value = New Decimal(New Integer() {5, 0, 0, 0})
        '
        'PinOut
        '
        Me.PinOut.Location = New System.Drawing.Point(207, 43)
        Me.PinOut.Maximum = New Decimal(New Integer() {9, 0, 0, 0})
        Me.PinOut.Minimum = New Decimal(New Integer() {2, 0, 0, 0})
        Me.PinOut.Name = "PinOut"
        Me.PinOut.Size = New System.Drawing.Size(41, 20)
        Me.PinOut.TabIndex = 3
        Me.PinOut.Value = New Decimal(New Integer() {4, 0, 0, 0})
        '
        'Coloractive
        '
        Me.Coloractive.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Coloractive.Location = New System.Drawing.Point(202, 45)
        Me.Coloractive.Name = "Coloractive"
        Me.Coloractive.Size = New System.Drawing.Size(86, 23)
        Me.Coloractive.TabIndex = 1
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(6, 50)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(117, 13)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "Aktive Steuerungstaste"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.CbLanguage)
        Me.GroupBox2.Controls.Add(Me.Label27)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Controls.Add(Me.TbUmrechnungstip)
        Me.GroupBox2.Controls.Add(Me.Coloractive)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Location = New System.Drawing.Point(6, 6)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(294, 100)
        Me.GroupBox2.TabIndex = 0
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Ansicht"
        '
        'CbLanguage
        '
        Me.CbLanguage.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbLanguage.FormattingEnabled = True
        Me.CbLanguage.Items.AddRange(New Object() {"Automatisch", "Deutsch", "Englisch", "Französisch"})
        Me.CbLanguage.Location = New System.Drawing.Point(202, 21)
        Me.CbLanguage.Name = "CbLanguage"
        Me.CbLanguage.Size = New System.Drawing.Size(86, 21)
        Me.CbLanguage.TabIndex = 5
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(6, 25)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(47, 13)
        Me.Label27.TabIndex = 4
        Me.Label27.Text = "Sprache"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(6, 77)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(84, 13)
        Me.Label6.TabIndex = 2
        Me.Label6.Text = "Umrechnungstip"
        '
        'TbUmrechnungstip
        '
        Me.TbUmrechnungstip.Location = New System.Drawing.Point(123, 72)
        Me.TbUmrechnungstip.Name = "TbUmrechnungstip"
        Me.TbUmrechnungstip.Size = New System.Drawing.Size(165, 20)
        Me.TbUmrechnungstip.TabIndex = 3
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.N_RaSpiel)
        Me.GroupBox1.Controls.Add(Me.N_Barlow)
        Me.GroupBox1.Controls.Add(Me.Label13)
        Me.GroupBox1.Controls.Add(Me.N_DecSpiel)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.N_Fokusspiel)
        Me.GroupBox1.Controls.Add(Me.N_Brennweite)
        Me.GroupBox1.Controls.Add(Me.Label14)
        Me.GroupBox1.Location = New System.Drawing.Point(6, 236)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(303, 153)
        Me.GroupBox1.TabIndex = 2
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Teleskop"
        '
        'N_RaSpiel
        '
        Me.N_RaSpiel.Location = New System.Drawing.Point(162, 68)
        Me.N_RaSpiel.Name = "N_RaSpiel"
        Me.N_RaSpiel.Size = New System.Drawing.Size(53, 20)
        Me.N_RaSpiel.TabIndex = 5
        '
        'N_Barlow
        '
        Me.N_Barlow.DecimalPlaces = 2
        Me.N_Barlow.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.N_Barlow.Location = New System.Drawing.Point(163, 118)
        Me.N_Barlow.Maximum = New Decimal(New Integer() {6, 0, 0, 0})
        Me.N_Barlow.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.N_Barlow.Name = "N_Barlow"
        Me.N_Barlow.Size = New System.Drawing.Size(53, 20)
        Me.N_Barlow.TabIndex = 15
        Me.N_Barlow.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(6, 118)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(78, 13)
        Me.Label13.TabIndex = 14
        Me.Label13.Text = "Barlow (Faktor)"
        '
        'N_DecSpiel
        '
        Me.N_DecSpiel.Location = New System.Drawing.Point(162, 44)
        Me.N_DecSpiel.Name = "N_DecSpiel"
        Me.N_DecSpiel.Size = New System.Drawing.Size(53, 20)
        Me.N_DecSpiel.TabIndex = 3
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(6, 70)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(108, 13)
        Me.Label8.TabIndex = 4
        Me.Label8.Text = "RA Spiel (Bogensek.)"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(6, 46)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(115, 13)
        Me.Label7.TabIndex = 2
        Me.Label7.Text = "DEC Spiel (Bogensek.)"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(6, 94)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(108, 13)
        Me.Label9.TabIndex = 6
        Me.Label9.Text = "Fokus Spiel (Millisek.)"
        '
        'N_Fokusspiel
        '
        Me.N_Fokusspiel.Location = New System.Drawing.Point(162, 92)
        Me.N_Fokusspiel.Maximum = New Decimal(New Integer() {5000, 0, 0, 0})
        Me.N_Fokusspiel.Name = "N_Fokusspiel"
        Me.N_Fokusspiel.Size = New System.Drawing.Size(53, 20)
        Me.N_Fokusspiel.TabIndex = 7
        '
        'N_Brennweite
        '
        Me.N_Brennweite.Location = New System.Drawing.Point(162, 20)
        Me.N_Brennweite.Maximum = New Decimal(New Integer() {4000, 0, 0, 0})
        Me.N_Brennweite.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.N_Brennweite.Name = "N_Brennweite"
        Me.N_Brennweite.Size = New System.Drawing.Size(53, 20)
        Me.N_Brennweite.TabIndex = 1
        Me.N_Brennweite.Value = New Decimal(New Integer() {1200, 0, 0, 0})
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(6, 22)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(85, 13)
        Me.Label14.TabIndex = 0
        Me.Label14.Text = "Brennweite (mm)"
        '
        'N_PixelKamera
        '
        Me.N_PixelKamera.DecimalPlaces = 2
        Me.N_PixelKamera.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.N_PixelKamera.Location = New System.Drawing.Point(189, 170)
        Me.N_PixelKamera.Maximum = New Decimal(New Integer() {20, 0, 0, 0})
        Me.N_PixelKamera.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.N_PixelKamera.Name = "N_PixelKamera"
        Me.N_PixelKamera.Size = New System.Drawing.Size(53, 20)
        Me.N_PixelKamera.TabIndex = 11
        Me.ToolTip.SetToolTip(Me.N_PixelKamera, "Pentax *ist DS = 7,8")
        Me.N_PixelKamera.Value = New Decimal(New Integer() {56, 0, 0, 65536})
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(4, 148)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(111, 13)
        Me.Label25.TabIndex = 8
        Me.Label25.Text = "Pixelgröße DSLR (um)"
        '
        'N_PixelDSLR
        '
        Me.N_PixelDSLR.DecimalPlaces = 2
        Me.N_PixelDSLR.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.N_PixelDSLR.Location = New System.Drawing.Point(189, 146)
        Me.N_PixelDSLR.Maximum = New Decimal(New Integer() {20, 0, 0, 0})
        Me.N_PixelDSLR.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.N_PixelDSLR.Name = "N_PixelDSLR"
        Me.N_PixelDSLR.Size = New System.Drawing.Size(53, 20)
        Me.N_PixelDSLR.TabIndex = 9
        Me.ToolTip.SetToolTip(Me.N_PixelDSLR, "Pentax *ist DS = 7,8" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Canon EOS 20D = 6,42")
        Me.N_PixelDSLR.Value = New Decimal(New Integer() {56, 0, 0, 65536})
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(4, 172)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(118, 13)
        Me.Label10.TabIndex = 10
        Me.Label10.Text = "Pixelgröße Kamera (um)"
        '
        'N_PixelWebcam
        '
        Me.N_PixelWebcam.DecimalPlaces = 2
        Me.N_PixelWebcam.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.N_PixelWebcam.Location = New System.Drawing.Point(190, 173)
        Me.N_PixelWebcam.Maximum = New Decimal(New Integer() {20, 0, 0, 0})
        Me.N_PixelWebcam.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.N_PixelWebcam.Name = "N_PixelWebcam"
        Me.N_PixelWebcam.Size = New System.Drawing.Size(53, 20)
        Me.N_PixelWebcam.TabIndex = 13
        Me.ToolTip.SetToolTip(Me.N_PixelWebcam, "Toucam Pro = 5,6" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Toucam Fun = 6,9")
        Me.N_PixelWebcam.Value = New Decimal(New Integer() {56, 0, 0, 65536})
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(7, 175)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(125, 13)
        Me.Label11.TabIndex = 12
        Me.Label11.Text = "Pixelgröße Webcam (um)"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(6, 97)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(89, 13)
        Me.Label15.TabIndex = 15
        Me.Label15.Text = "Dcraw Parameter"
        Me.ToolTip.SetToolTip(Me.Label15, "Regel, wie die RAW-Bilder für die Anzeige umgewandelt werden")
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(6, 20)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(68, 13)
        Me.Label16.TabIndex = 0
        Me.Label16.Text = "DSLR extern"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(6, 70)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(75, 13)
        Me.Label18.TabIndex = 6
        Me.Label18.Text = "Kamera extern"
        '
        'TbDslr
        '
        Me.TbDslr.Location = New System.Drawing.Point(123, 16)
        Me.TbDslr.MaxLength = 32767
        Me.TbDslr.Name = "TbDslr"
        Me.TbDslr.Size = New System.Drawing.Size(135, 20)
        Me.TbDslr.TabIndex = 1
        '
        'TbWebcam
        '
        Me.TbWebcam.Location = New System.Drawing.Point(123, 67)
        Me.TbWebcam.MaxLength = 32767
        Me.TbWebcam.Name = "TbWebcam"
        Me.TbWebcam.Size = New System.Drawing.Size(135, 20)
        Me.TbWebcam.TabIndex = 7
        '
        'OpenFileDialog
        '
        Me.OpenFileDialog.FileName = "Gespeicherte Einstellungen laden"
        Me.OpenFileDialog.Filter = "Programme|*.exe"
        Me.OpenFileDialog.Title = "Programm suchen"
        '
        'BDslr
        '
        Me.BDslr.Location = New System.Drawing.Point(264, 15)
        Me.BDslr.Name = "BDslr"
        Me.BDslr.Size = New System.Drawing.Size(24, 23)
        Me.BDslr.TabIndex = 2
        Me.BDslr.Text = "..."
        Me.BDslr.UseVisualStyleBackColor = True
        '
        'BWebcam
        '
        Me.BWebcam.Location = New System.Drawing.Point(264, 65)
        Me.BWebcam.Name = "BWebcam"
        Me.BWebcam.Size = New System.Drawing.Size(24, 23)
        Me.BWebcam.TabIndex = 8
        Me.BWebcam.Text = "..."
        Me.BWebcam.UseVisualStyleBackColor = True
        '
        'ToolTip
        '
        Me.ToolTip.AutoPopDelay = 20000
        Me.ToolTip.InitialDelay = 200
        Me.ToolTip.ReshowDelay = 100
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(6, 45)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(71, 13)
        Me.Label20.TabIndex = 3
        Me.Label20.Text = "DSLR Ordner"
        Me.ToolTip.SetToolTip(Me.Label20, "DSLR Ordner automatisch beobachten")
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(6, 95)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(78, 13)
        Me.Label21.TabIndex = 9
        Me.Label21.Text = "Kamera Ordner"
        Me.ToolTip.SetToolTip(Me.Label21, "Kamera Ordner automatisch beobachten")
        '
        'CbPortDslr
        '
        Me.CbPortDslr.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbPortDslr.FormattingEnabled = True
        Me.CbPortDslr.Items.AddRange(New Object() {"", "LPT1(0378)", "LPT2(0278)", "LPT3(03BC)", "LPTx", "COM des Teleskops (lx200)"})
        Me.CbPortDslr.Location = New System.Drawing.Point(190, 19)
        Me.CbPortDslr.Name = "CbPortDslr"
        Me.CbPortDslr.Size = New System.Drawing.Size(100, 21)
        Me.CbPortDslr.TabIndex = 1
        Me.CbPortDslr.TabStop = False
        Me.ToolTip.SetToolTip(Me.CbPortDslr, "Port zur Steuerung der DSLR")
        '
        'CbDcraw
        '
        Me.CbDcraw.FormattingEnabled = True
        Me.CbDcraw.Items.AddRange(New Object() {"-d -T -a -b 0.2", "-d -T -a -b 0.5", "-a -b 0.2 -T", "-a -b 0.5 -T", "-a -b 1.0 -T", "-D -T"})
        Me.CbDcraw.Location = New System.Drawing.Point(189, 94)
        Me.CbDcraw.Name = "CbDcraw"
        Me.CbDcraw.Size = New System.Drawing.Size(101, 21)
        Me.CbDcraw.TabIndex = 17
        Me.CbDcraw.Text = "-d -T -a -b 0.2"
        Me.ToolTip.SetToolTip(Me.CbDcraw, resources.GetString("CbDcraw.ToolTip"))
        '
        'NPinLzbMode
        '
        Me.NPinLzbMode.Location = New System.Drawing.Point(143, 69)
        Me.NPinLzbMode.Maximum = New Decimal(New Integer() {9, 0, 0, 0})
        Me.NPinLzbMode.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NPinLzbMode.Name = "NPinLzbMode"
        Me.NPinLzbMode.Size = New System.Drawing.Size(41, 20)
        Me.NPinLzbMode.TabIndex = 10
        Me.ToolTip.SetToolTip(Me.NPinLzbMode, "Pin zum Einschalten des Langzeitbelichungsmodus" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "1 = kein Pin")
        Me.NPinLzbMode.Value = New Decimal(New Integer() {5, 0, 0, 0})
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(6, 71)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(59, 13)
        Me.Label31.TabIndex = 9
        Me.Label31.Text = "Lzb-Modus"
        Me.ToolTip.SetToolTip(Me.Label31, "Einschalten des Langzeitbelichungsmodus" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "1 = kein PIN")
        '
        'CbWcRaw
        '
        Me.CbWcRaw.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbWcRaw.FormattingEnabled = True
        Me.CbWcRaw.Items.AddRange(New Object() {"Kein RAW", "RG-GB (Vesta)", "BG-GR (Pro)", "GR-BG", "GB-RG (Pro II)"})
        Me.CbWcRaw.Location = New System.Drawing.Point(190, 146)
        Me.CbWcRaw.Name = "CbWcRaw"
        Me.CbWcRaw.Size = New System.Drawing.Size(101, 21)
        Me.CbWcRaw.TabIndex = 11
        Me.ToolTip.SetToolTip(Me.CbWcRaw, "Probiere aus, welcher Modus passt")
        '
        'CbExif
        '
        Me.CbExif.AutoSize = True
        Me.CbExif.Location = New System.Drawing.Point(9, 120)
        Me.CbExif.Name = "CbExif"
        Me.CbExif.Size = New System.Drawing.Size(87, 17)
        Me.CbExif.TabIndex = 18
        Me.CbExif.Text = "EXIF Update"
        Me.ToolTip.SetToolTip(Me.CbExif, "Position und Brennweite in die EXIF-Daten übernehmen")
        Me.CbExif.UseVisualStyleBackColor = True
        '
        'B_Load
        '
        Me.B_Load.Location = New System.Drawing.Point(12, 496)
        Me.B_Load.Name = "B_Load"
        Me.B_Load.Size = New System.Drawing.Size(92, 23)
        Me.B_Load.TabIndex = 10
        Me.B_Load.Text = "Laden ..."
        Me.ToolTip.SetToolTip(Me.B_Load, "Gespeicherte Einstellungen laden")
        Me.B_Load.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(6, 122)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(135, 13)
        Me.Label1.TabIndex = 6
        Me.Label1.Text = "Lzb Pause nach Autoguide"
        Me.ToolTip.SetToolTip(Me.Label1, "Pause zum Auschwingen des Teleskops")
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(6, 97)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(57, 13)
        Me.Label23.TabIndex = 4
        Me.Label23.Text = "Belichtung"
        Me.ToolTip.SetToolTip(Me.Label23, "Langzeitbelichtung ")
        '
        'btSave
        '
        Me.btSave.Location = New System.Drawing.Point(110, 496)
        Me.btSave.Name = "btSave"
        Me.btSave.Size = New System.Drawing.Size(96, 23)
        Me.btSave.TabIndex = 12
        Me.btSave.Text = "Speichern ..."
        Me.ToolTip.SetToolTip(Me.btSave, "Einstellungen speichern unter ...")
        Me.btSave.UseVisualStyleBackColor = True
        '
        'LbPin2
        '
        Me.LbPin2.AutoSize = True
        Me.LbPin2.Location = New System.Drawing.Point(115, 72)
        Me.LbPin2.Name = "LbPin2"
        Me.LbPin2.Size = New System.Drawing.Size(22, 13)
        Me.LbPin2.TabIndex = 16
        Me.LbPin2.Text = "Pin"
        Me.ToolTip.SetToolTip(Me.LbPin2, "Pin zum Einschalten des Langzeitbelichungsmodus" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "1 = kein PIN")
        '
        'LbPin3
        '
        Me.LbPin3.AutoSize = True
        Me.LbPin3.Location = New System.Drawing.Point(115, 98)
        Me.LbPin3.Name = "LbPin3"
        Me.LbPin3.Size = New System.Drawing.Size(22, 13)
        Me.LbPin3.TabIndex = 17
        Me.LbPin3.Text = "Pin"
        Me.ToolTip.SetToolTip(Me.LbPin3, "Pin zum Steuern der Belichtung")
        '
        'LbPin1
        '
        Me.LbPin1.AutoSize = True
        Me.LbPin1.Location = New System.Drawing.Point(115, 70)
        Me.LbPin1.Name = "LbPin1"
        Me.LbPin1.Size = New System.Drawing.Size(22, 13)
        Me.LbPin1.TabIndex = 18
        Me.LbPin1.Text = "Pin"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Label21)
        Me.GroupBox3.Controls.Add(Me.BWebcamOrdner)
        Me.GroupBox3.Controls.Add(Me.TbWebcamOrdner)
        Me.GroupBox3.Controls.Add(Me.Label20)
        Me.GroupBox3.Controls.Add(Me.BDslrOrdner)
        Me.GroupBox3.Controls.Add(Me.TbDslrOrdner)
        Me.GroupBox3.Controls.Add(Me.BPlanetarium)
        Me.GroupBox3.Controls.Add(Me.Label17)
        Me.GroupBox3.Controls.Add(Me.TbPlanetarium)
        Me.GroupBox3.Controls.Add(Me.Label16)
        Me.GroupBox3.Controls.Add(Me.BWebcam)
        Me.GroupBox3.Controls.Add(Me.Label18)
        Me.GroupBox3.Controls.Add(Me.BDslr)
        Me.GroupBox3.Controls.Add(Me.TbDslr)
        Me.GroupBox3.Controls.Add(Me.TbWebcam)
        Me.GroupBox3.Location = New System.Drawing.Point(6, 116)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(294, 144)
        Me.GroupBox3.TabIndex = 3
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Externe Programme"
        '
        'BWebcamOrdner
        '
        Me.BWebcamOrdner.Location = New System.Drawing.Point(264, 90)
        Me.BWebcamOrdner.Name = "BWebcamOrdner"
        Me.BWebcamOrdner.Size = New System.Drawing.Size(24, 23)
        Me.BWebcamOrdner.TabIndex = 11
        Me.BWebcamOrdner.Text = "..."
        Me.BWebcamOrdner.UseVisualStyleBackColor = True
        '
        'TbWebcamOrdner
        '
        Me.TbWebcamOrdner.Location = New System.Drawing.Point(123, 91)
        Me.TbWebcamOrdner.MaxLength = 32767
        Me.TbWebcamOrdner.Name = "TbWebcamOrdner"
        Me.TbWebcamOrdner.Size = New System.Drawing.Size(135, 20)
        Me.TbWebcamOrdner.TabIndex = 10
        '
        'BDslrOrdner
        '
        Me.BDslrOrdner.Location = New System.Drawing.Point(264, 40)
        Me.BDslrOrdner.Name = "BDslrOrdner"
        Me.BDslrOrdner.Size = New System.Drawing.Size(24, 23)
        Me.BDslrOrdner.TabIndex = 5
        Me.BDslrOrdner.Text = "..."
        Me.BDslrOrdner.UseVisualStyleBackColor = True
        '
        'TbDslrOrdner
        '
        Me.TbDslrOrdner.Location = New System.Drawing.Point(123, 42)
        Me.TbDslrOrdner.MaxLength = 32767
        Me.TbDslrOrdner.Name = "TbDslrOrdner"
        Me.TbDslrOrdner.Size = New System.Drawing.Size(135, 20)
        Me.TbDslrOrdner.TabIndex = 4
        '
        'BPlanetarium
        '
        Me.BPlanetarium.Location = New System.Drawing.Point(264, 115)
        Me.BPlanetarium.Name = "BPlanetarium"
        Me.BPlanetarium.Size = New System.Drawing.Size(24, 23)
        Me.BPlanetarium.TabIndex = 14
        Me.BPlanetarium.Text = "..."
        Me.BPlanetarium.UseVisualStyleBackColor = True
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(6, 120)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(62, 13)
        Me.Label17.TabIndex = 12
        Me.Label17.Text = "Planetarium"
        '
        'TbPlanetarium
        '
        Me.TbPlanetarium.Location = New System.Drawing.Point(123, 117)
        Me.TbPlanetarium.MaxLength = 32767
        Me.TbPlanetarium.Name = "TbPlanetarium"
        Me.TbPlanetarium.Size = New System.Drawing.Size(135, 20)
        Me.TbPlanetarium.TabIndex = 13
        '
        'GbWebcamLzb
        '
        Me.GbWebcamLzb.Controls.Add(Me.LbPin3)
        Me.GbWebcamLzb.Controls.Add(Me.LbPin2)
        Me.GbWebcamLzb.Controls.Add(Me.CbLzbComExp)
        Me.GbWebcamLzb.Controls.Add(Me.CbLzbComModeOn)
        Me.GbWebcamLzb.Controls.Add(Me.N_PixelWebcam)
        Me.GbWebcamLzb.Controls.Add(Me.Label32)
        Me.GbWebcamLzb.Controls.Add(Me.Label11)
        Me.GbWebcamLzb.Controls.Add(Me.CbWcRaw)
        Me.GbWebcamLzb.Controls.Add(Me.NPinLzbMode)
        Me.GbWebcamLzb.Controls.Add(Me.Label31)
        Me.GbWebcamLzb.Controls.Add(Me.Label24)
        Me.GbWebcamLzb.Controls.Add(Me.NLzbWait)
        Me.GbWebcamLzb.Controls.Add(Me.Label1)
        Me.GbWebcamLzb.Controls.Add(Me.NPinLzb)
        Me.GbWebcamLzb.Controls.Add(Me.Label23)
        Me.GbWebcamLzb.Controls.Add(Me.NPortAdrLzb)
        Me.GbWebcamLzb.Controls.Add(Me.CbPortLzb)
        Me.GbWebcamLzb.Controls.Add(Me.Label22)
        Me.GbWebcamLzb.Controls.Add(Me.Label19)
        Me.GbWebcamLzb.Location = New System.Drawing.Point(6, 234)
        Me.GbWebcamLzb.Name = "GbWebcamLzb"
        Me.GbWebcamLzb.Size = New System.Drawing.Size(297, 221)
        Me.GbWebcamLzb.TabIndex = 4
        Me.GbWebcamLzb.TabStop = False
        Me.GbWebcamLzb.Text = "Webcam Langzeitbelichtung"
        '
        'CbLzbComExp
        '
        Me.CbLzbComExp.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbLzbComExp.FormattingEnabled = True
        Me.CbLzbComExp.Location = New System.Drawing.Point(190, 95)
        Me.CbLzbComExp.Name = "CbLzbComExp"
        Me.CbLzbComExp.Size = New System.Drawing.Size(101, 21)
        Me.CbLzbComExp.TabIndex = 15
        '
        'CbLzbComModeOn
        '
        Me.CbLzbComModeOn.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbLzbComModeOn.FormattingEnabled = True
        Me.CbLzbComModeOn.Location = New System.Drawing.Point(190, 69)
        Me.CbLzbComModeOn.Name = "CbLzbComModeOn"
        Me.CbLzbComModeOn.Size = New System.Drawing.Size(100, 21)
        Me.CbLzbComModeOn.TabIndex = 14
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(6, 148)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(114, 13)
        Me.Label32.TabIndex = 12
        Me.Label32.Text = "Webcam RAW Modus"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(237, 122)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(24, 13)
        Me.Label24.TabIndex = 8
        Me.Label24.Text = "sec"
        '
        'NLzbWait
        '
        Me.NLzbWait.Location = New System.Drawing.Point(190, 120)
        Me.NLzbWait.Maximum = New Decimal(New Integer() {30, 0, 0, 0})
        Me.NLzbWait.Name = "NLzbWait"
        Me.NLzbWait.Size = New System.Drawing.Size(41, 20)
        Me.NLzbWait.TabIndex = 7
        Me.NLzbWait.Value = New Decimal(New Integer() {3, 0, 0, 0})
        '
        'NPinLzb
        '
        Me.NPinLzb.Location = New System.Drawing.Point(143, 95)
        Me.NPinLzb.Maximum = New Decimal(New Integer() {9, 0, 0, 0})
        Me.NPinLzb.Minimum = New Decimal(New Integer() {2, 0, 0, 0})
        Me.NPinLzb.Name = "NPinLzb"
        Me.NPinLzb.Size = New System.Drawing.Size(41, 20)
        Me.NPinLzb.TabIndex = 5
        Me.NPinLzb.Value = New Decimal(New Integer() {2, 0, 0, 0})
        '
        'NPortAdrLzb
        '
        Me.NPortAdrLzb.Hexadecimal = True
        Me.NPortAdrLzb.Location = New System.Drawing.Point(190, 44)
        Me.NPortAdrLzb.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.NPortAdrLzb.Name = "NPortAdrLzb"
        Me.NPortAdrLzb.Size = New System.Drawing.Size(86, 20)
        Me.NPortAdrLzb.TabIndex = 3
        Me.NPortAdrLzb.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'CbPortLzb
        '
        Me.CbPortLzb.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbPortLzb.FormattingEnabled = True
        Me.CbPortLzb.Items.AddRange(New Object() {"", "LPT1(0378)", "LPT2(0278)", "LPT3(03BC)", "LPTx"})
        Me.CbPortLzb.Location = New System.Drawing.Point(190, 19)
        Me.CbPortLzb.Name = "CbPortLzb"
        Me.CbPortLzb.Size = New System.Drawing.Size(101, 21)
        Me.CbPortLzb.TabIndex = 1
        Me.CbPortLzb.TabStop = False
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(6, 46)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(116, 13)
        Me.Label22.TabIndex = 2
        Me.Label22.Text = "Adresse für LPTx (Hex)"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(6, 22)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(118, 13)
        Me.Label19.TabIndex = 0
        Me.Label19.Text = "Port Langzeitbelichtung"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.LbPin1)
        Me.GroupBox4.Controls.Add(Me.N_PixelKamera)
        Me.GroupBox4.Controls.Add(Me.CbExif)
        Me.GroupBox4.Controls.Add(Me.Label25)
        Me.GroupBox4.Controls.Add(Me.CbDcraw)
        Me.GroupBox4.Controls.Add(Me.N_PixelDSLR)
        Me.GroupBox4.Controls.Add(Me.Label10)
        Me.GroupBox4.Controls.Add(Me.CbDslrComPortMode)
        Me.GroupBox4.Controls.Add(Me.Label15)
        Me.GroupBox4.Controls.Add(Me.NDslrPin)
        Me.GroupBox4.Controls.Add(Me.Label28)
        Me.GroupBox4.Controls.Add(Me.NDslrPortAdr)
        Me.GroupBox4.Controls.Add(Me.CbPortDslr)
        Me.GroupBox4.Controls.Add(Me.Label29)
        Me.GroupBox4.Controls.Add(Me.Label30)
        Me.GroupBox4.Location = New System.Drawing.Point(6, 6)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(296, 222)
        Me.GroupBox4.TabIndex = 9
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "DSLR"
        '
        'CbDslrComPortMode
        '
        Me.CbDslrComPortMode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbDslrComPortMode.DropDownWidth = 150
        Me.CbDslrComPortMode.FormattingEnabled = True
        Me.CbDslrComPortMode.Items.AddRange(New Object() {"", "MCU Kommando (MCU Pin14)", "Lx200 Fan Kommando", "RTS (Pin 7)", "DTR (Pin 4)"})
        Me.CbDslrComPortMode.Location = New System.Drawing.Point(189, 67)
        Me.CbDslrComPortMode.Name = "CbDslrComPortMode"
        Me.CbDslrComPortMode.Size = New System.Drawing.Size(101, 21)
        Me.CbDslrComPortMode.TabIndex = 8
        '
        'NDslrPin
        '
        Me.NDslrPin.Location = New System.Drawing.Point(143, 68)
        Me.NDslrPin.Maximum = New Decimal(New Integer() {9, 0, 0, 0})
        Me.NDslrPin.Minimum = New Decimal(New Integer() {2, 0, 0, 0})
        Me.NDslrPin.Name = "NDslrPin"
        Me.NDslrPin.Size = New System.Drawing.Size(41, 20)
        Me.NDslrPin.TabIndex = 5
        Me.NDslrPin.Value = New Decimal(New Integer() {3, 0, 0, 0})
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(6, 70)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(47, 13)
        Me.Label28.TabIndex = 4
        Me.Label28.Text = "Auslöser"
        '
        'NDslrPortAdr
        '
        Me.NDslrPortAdr.Hexadecimal = True
        Me.NDslrPortAdr.Location = New System.Drawing.Point(190, 44)
        Me.NDslrPortAdr.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.NDslrPortAdr.Name = "NDslrPortAdr"
        Me.NDslrPortAdr.Size = New System.Drawing.Size(86, 20)
        Me.NDslrPortAdr.TabIndex = 3
        Me.NDslrPortAdr.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(6, 46)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(116, 13)
        Me.Label29.TabIndex = 2
        Me.Label29.Text = "Adresse für LPTx (Hex)"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(6, 22)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(58, 13)
        Me.Label30.TabIndex = 0
        Me.Label30.Text = "Port DSLR"
        '
        'OfdSettings
        '
        Me.OfdSettings.Filter = "Settings|*.txt"
        Me.OfdSettings.Title = "Gespeicherte Einstellungen laden"
        '
        'tcOptions
        '
        Me.tcOptions.Controls.Add(Me.tbSteuerung)
        Me.tcOptions.Controls.Add(Me.tbTeleskop)
        Me.tcOptions.Controls.Add(Me.TbKamera)
        Me.tcOptions.Location = New System.Drawing.Point(12, 7)
        Me.tcOptions.Name = "tcOptions"
        Me.tcOptions.SelectedIndex = 0
        Me.tcOptions.Size = New System.Drawing.Size(335, 487)
        Me.tcOptions.TabIndex = 11
        '
        'tbSteuerung
        '
        Me.tbSteuerung.Controls.Add(Me.GroupBox2)
        Me.tbSteuerung.Controls.Add(Me.GroupBox3)
        Me.tbSteuerung.Location = New System.Drawing.Point(4, 22)
        Me.tbSteuerung.Name = "tbSteuerung"
        Me.tbSteuerung.Padding = New System.Windows.Forms.Padding(3)
        Me.tbSteuerung.Size = New System.Drawing.Size(327, 461)
        Me.tbSteuerung.TabIndex = 0
        Me.tbSteuerung.Text = "Steuerung"
        Me.tbSteuerung.UseVisualStyleBackColor = True
        '
        'tbTeleskop
        '
        Me.tbTeleskop.Controls.Add(Me.GroupBox1)
        Me.tbTeleskop.Controls.Add(Me.GB_Lpt)
        Me.tbTeleskop.Location = New System.Drawing.Point(4, 22)
        Me.tbTeleskop.Name = "tbTeleskop"
        Me.tbTeleskop.Padding = New System.Windows.Forms.Padding(3)
        Me.tbTeleskop.Size = New System.Drawing.Size(327, 461)
        Me.tbTeleskop.TabIndex = 1
        Me.tbTeleskop.Text = "Teleskop"
        Me.tbTeleskop.UseVisualStyleBackColor = True
        '
        'TbKamera
        '
        Me.TbKamera.Controls.Add(Me.GroupBox4)
        Me.TbKamera.Controls.Add(Me.GbWebcamLzb)
        Me.TbKamera.Location = New System.Drawing.Point(4, 22)
        Me.TbKamera.Name = "TbKamera"
        Me.TbKamera.Padding = New System.Windows.Forms.Padding(3)
        Me.TbKamera.Size = New System.Drawing.Size(327, 461)
        Me.TbKamera.TabIndex = 2
        Me.TbKamera.Text = "Kamera"
        Me.TbKamera.UseVisualStyleBackColor = True
        '
        'SaveFileDialog
        '
        Me.SaveFileDialog.DefaultExt = "txt"
        Me.SaveFileDialog.FileName = "SavedSettings"
        Me.SaveFileDialog.Filter = "Settings|*.txt"
        '
        'FormOptions
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(360, 555)
        Me.Controls.Add(Me.btSave)
        Me.Controls.Add(Me.tcOptions)
        Me.Controls.Add(Me.B_Load)
        Me.Controls.Add(Me.B_Default)
        Me.Controls.Add(Me.B_Cancel)
        Me.Controls.Add(Me.B_OK)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FormOptions"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.Text = "Optionen"
        Me.GB_Lpt.ResumeLayout(False)
        Me.GB_Lpt.PerformLayout()
        CType(Me.NLptxAdrMont, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PinIn, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PinOut, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.N_RaSpiel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.N_Barlow, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.N_DecSpiel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.N_Fokusspiel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.N_Brennweite, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.N_PixelKamera, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.N_PixelDSLR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.N_PixelWebcam, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NPinLzbMode, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GbWebcamLzb.ResumeLayout(False)
        Me.GbWebcamLzb.PerformLayout()
        CType(Me.NLzbWait, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NPinLzb, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NPortAdrLzb, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        CType(Me.NDslrPin, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NDslrPortAdr, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tcOptions.ResumeLayout(False)
        Me.tbSteuerung.ResumeLayout(False)
        Me.tbTeleskop.ResumeLayout(False)
        Me.TbKamera.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents B_OK As System.Windows.Forms.Button
    Friend WithEvents B_Cancel As System.Windows.Forms.Button
    Friend WithEvents ColorDialog As System.Windows.Forms.ColorDialog
    Friend WithEvents B_Default As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents GB_Lpt As System.Windows.Forms.GroupBox
    Friend WithEvents PinIn As System.Windows.Forms.NumericUpDown
    Friend WithEvents PinOut As System.Windows.Forms.NumericUpDown
    Friend WithEvents Coloractive As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents cbPortMont As System.Windows.Forms.ComboBox
    Friend WithEvents CB_Direction As System.Windows.Forms.CheckBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents TbUmrechnungstip As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents N_RaSpiel As System.Windows.Forms.NumericUpDown
    Friend WithEvents N_DecSpiel As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Private WithEvents N_Fokusspiel As System.Windows.Forms.NumericUpDown
    Friend WithEvents N_PixelWebcam As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents N_Barlow As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents TbDslr As System.Windows.Forms.TextBox
    Friend WithEvents TbWebcam As System.Windows.Forms.TextBox
    Friend WithEvents OpenFileDialog As System.Windows.Forms.OpenFileDialog
    Friend WithEvents BDslr As System.Windows.Forms.Button
    Friend WithEvents BWebcam As System.Windows.Forms.Button
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents BPlanetarium As System.Windows.Forms.Button
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents TbPlanetarium As System.Windows.Forms.TextBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents BDslrOrdner As System.Windows.Forms.Button
    Friend WithEvents TbDslrOrdner As System.Windows.Forms.TextBox
    Friend WithEvents FolderBrowserDialog As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents BWebcamOrdner As System.Windows.Forms.Button
    Friend WithEvents TbWebcamOrdner As System.Windows.Forms.TextBox
    Friend WithEvents GbWebcamLzb As System.Windows.Forms.GroupBox
    Friend WithEvents NPortAdrLzb As System.Windows.Forms.NumericUpDown
    Friend WithEvents CbPortLzb As System.Windows.Forms.ComboBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents NPinLzb As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents NLptxAdrMont As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents NLzbWait As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents N_PixelDSLR As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents N_PixelKamera As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents NDslrPin As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents NDslrPortAdr As System.Windows.Forms.NumericUpDown
    Friend WithEvents CbPortDslr As System.Windows.Forms.ComboBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents CbDslrComPortMode As System.Windows.Forms.ComboBox
    Friend WithEvents N_Brennweite As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents CbDcraw As System.Windows.Forms.ComboBox
    Friend WithEvents CbLanguage As System.Windows.Forms.ComboBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents CbMcu8x As System.Windows.Forms.CheckBox
    Friend WithEvents NPinLzbMode As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents CbWcRaw As System.Windows.Forms.ComboBox
    Friend WithEvents CbExif As System.Windows.Forms.CheckBox
    Friend WithEvents B_Load As System.Windows.Forms.Button
    Friend WithEvents OfdSettings As System.Windows.Forms.OpenFileDialog
    Friend WithEvents tcOptions As System.Windows.Forms.TabControl
    Friend WithEvents tbSteuerung As System.Windows.Forms.TabPage
    Friend WithEvents tbTeleskop As System.Windows.Forms.TabPage
    Friend WithEvents TbKamera As System.Windows.Forms.TabPage
    Friend WithEvents cbPulseGuide As System.Windows.Forms.CheckBox
    Friend WithEvents btSave As System.Windows.Forms.Button
    Friend WithEvents SaveFileDialog As System.Windows.Forms.SaveFileDialog
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents CbModell As System.Windows.Forms.ComboBox
    Friend WithEvents SerialPort As System.IO.Ports.SerialPort
    Friend WithEvents CbLzbComModeOn As System.Windows.Forms.ComboBox
    Friend WithEvents CbLzbComExp As System.Windows.Forms.ComboBox
    Friend WithEvents LbPin2 As System.Windows.Forms.Label
    Friend WithEvents LbPin3 As System.Windows.Forms.Label
    Friend WithEvents LbPin1 As System.Windows.Forms.Label
End Class
