''' <summary>
''' Options dialog that copies the application settings into its controls, lets the user edit ports,
''' pins, paths and optics values, and writes them back to My.Settings and the main form's settings
''' file. OptionsLoad fills the port and mode lists first, then sets each control from My.Settings;
''' saveSettings does the reverse, then saves. Port combo handlers derive LPT base addresses from
''' the item text and switch pin and COM controls on or off. PinCheck is run after port or pin edits
''' and after saving to report a pin used twice on the same parallel address. The dialog also reads
''' or writes whole settings files through Mainform.ClSettings.
''' </summary>
Public Class FormOptions
   Private Sub FormOptions_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
      OptionsLoad()
   End Sub

   ''' <summary>
   ''' The lists must be filled before the values are assigned, since Text and SelectedIndex can
   ''' only pick from existing items. Assigning port text and pin values can raise the change
   ''' handlers below, which switch controls on or off and may run PinCheck while the dialog is
   ''' loading.
   ''' </summary>
   Private Sub OptionsLoad()
      cbPortCreate(cbPortMont)
      cbPortCreate(CbPortDslr)
      cbPortCreate(CbPortLzb)
      ' Both LZB COM mode lists are copies of CbDslrComPortMode's items, so their stored indexes
      ' mean the same entries as the DSLR mode list.
      ComPortModeFill(CbLzbComModeOn)
      ComPortModeFill(CbLzbComExp)
      With My.Settings      ' Optionen laden
         CbLanguage.SelectedIndex = .Language
         Coloractive.BackColor = .Coloractive
         PinOut.Value = .Pinout
         PinIn.Value = .Pinin
         cbPortMont.Text = .PortMont
         CB_Direction.Checked = .ComDirection
         CbMcu8x.Checked = .McuKorr8x
         TbUmrechnungstip.Text = .UmrechnungsTip
         N_DecSpiel.Value = .DecSpiel
         N_RaSpiel.Value = .RaSpiel
         N_Fokusspiel.Value = .Fokusspiel
         N_Brennweite.Value = .Brennweite
         N_Barlow.Value = .Barlow
         N_PixelWebcam.Value = .PixelWebcam
         N_PixelKamera.Value = .PixelKamera
         N_PixelDSLR.Value = .PixelDslr
         CbDcraw.Text = .Dcraw
         TbDslr.Text = .ProgDslr
         TbWebcam.Text = .ProgWebcam
         TbPlanetarium.Text = .ProgPlanetarium
         TbDslrOrdner.Text = .DslrOrdner
         TbWebcamOrdner.Text = .Webcamordner
         CbPortLzb.Text = .PortLzb
         NPinLzb.Value = .PinLzb
         NPinLzbMode.Value = .PinLzbMode
         NLptxAdrMont.Value = .PortAdrMont
         NLzbWait.Value = .LzbWait
         NPortAdrLzb.Value = .PortAdrLzb
         CbWcRaw.SelectedIndex = .WcRaw
         CbPortDslr.Text = .DslrPort
         NDslrPortAdr.Value = .DslrPortAdr
         NDslrPin.Value = .DslrPin
         CbDslrComPortMode.SelectedIndex = .DslrComPortMode
         CbExif.Checked = .ExifUpdate
         cbPulseGuide.Checked = .lPulseGuide
         CbModell.SelectedIndex = .Modell
         CbLzbComExp.SelectedIndex = .ComLzbExp
         CbLzbComModeOn.SelectedIndex = .ComLzbModeOn
      End With
   End Sub

   ''' <summary>
   ''' Clears the target list and copies every item of CbDslrComPortMode into it, keeping the item
   ''' order and therefore the index meaning.
   ''' </summary>
   Private Sub ComPortModeFill(ByVal cport As ComboBox)
      Dim item As String
      cport.Items.Clear()
      For Each item In CbDslrComPortMode.Items
         Call cport.Items.Add(item)
      Next
   End Sub

   ''' <summary>
   ''' Builds the same port list for the mount, DSLR and LZB combos: serial ports the system
   ''' reports, then four fixed LPT entries, then any of the three stored port names not yet
   ''' present, so a saved value can always be shown.
   ''' </summary>
   Private Sub cbPortCreate(ByVal cbPort As ComboBox)      'Comports ermitteln ab 1 bis serialport 256
      cbPort.Items.Clear()
      For i = 0 To My.Computer.Ports.SerialPortNames.Count - 1
         Dim newport As String
         Try
            newport = My.Computer.Ports.SerialPortNames.Item(i)
            ' If this assignment throws, the port is still listed when it is the main form's mount
            ' or DSLR port and that port is currently open.
            SerialPort.PortName = newport    ' wenn port nicht vorhanden -> exception
            cbPort.Items.Add(newport)
         Catch ex As Exception      'solange die ports noch in Benutzung sind kann der Portname für den FormOptions serialport noch abgefragt werden
            If newport = Mainform.SerialPortMont.PortName And Mainform.SerialPortMont.IsOpen Then cbPort.Items.Add(newport)
            If newport = Mainform.SerialPortDslr.PortName And Mainform.SerialPortDslr.IsOpen Then cbPort.Items.Add(newport)
         End Try
      Next
      ' The hex digits inside the brackets are later parsed as the LPT base address; "LPTx" has
      ' none and lets the user enter the address.
      cbPort.Items.Add("LPT1(0378)") : cbPort.Items.Add("LPT2(0278)") : cbPort.Items.Add("LPT3(03BC)") : cbPort.Items.Add("LPTx") ' LPTs hinzufügen
      If cbPort.Items.Contains(My.Settings.PortLzb) = False Then cbPort.Items.Add(My.Settings.PortLzb)
      If cbPort.Items.Contains(My.Settings.DslrPort) = False Then cbPort.Items.Add(My.Settings.DslrPort)
      If cbPort.Items.Contains(My.Settings.PortMont) = False Then cbPort.Items.Add(My.Settings.PortMont)
   End Sub

   ''' <summary>
   ''' Restores the default settings, suppresses the version-update notice, and reloads the
   ''' controls; nothing is written to the settings file until OK or save.
   ''' </summary>
   Private Sub B_Default_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_Default.Click
      My.Settings.Reset()     'Standardeinstellungen laden
      My.Settings.NewVersion = False      'HinweisVersionsupdate unterdrücken
      OptionsLoad()           'kontrolle setzen
   End Sub

   ''' <summary>
   ''' Order: this dialog's values go into My.Settings, then the main form adds its own, then
   ''' ClSettings writes the file, and finally FormTecInfo is rebuilt from the new values.
   ''' </summary>
   Private Sub B_OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_OK.Click
      saveSettings()    'Einstellungen Speichern
      Mainform.saveSettings()    'Einstellungen Speichern
      Mainform.ClSettings.Save()
      FormTecInfo.AllNew()
   End Sub

   ''' <summary>
   ''' Copies each control back into My.Settings, using SelectedIndex for list choices and Text for
   ''' ports and paths, then saves.
   ''' </summary>
   Private Sub saveSettings()
      With My.Settings     'Optionen speichern
         .Language = CbLanguage.SelectedIndex
         .Coloractive = Coloractive.BackColor
         .Pinout = PinOut.Value
         .Pinin = PinIn.Value
         .PortMont = cbPortMont.Text
         .ComDirection = CB_Direction.Checked
         .McuKorr8x = CbMcu8x.Checked
         .UmrechnungsTip = TbUmrechnungstip.Text
         .DecSpiel = N_DecSpiel.Value
         .RaSpiel = N_RaSpiel.Value
         .Fokusspiel = N_Fokusspiel.Value
         .Brennweite = N_Brennweite.Value
         .Barlow = N_Barlow.Value
         .PixelWebcam = N_PixelWebcam.Value
         .PixelDslr = N_PixelDSLR.Value
         .Dcraw = CbDcraw.Text
         .ProgDslr = TbDslr.Text
         .ProgWebcam = TbWebcam.Text
         .DslrOrdner = TbDslrOrdner.Text
         .Webcamordner = TbWebcamOrdner.Text
         .ProgPlanetarium = TbPlanetarium.Text
         .PortLzb = CbPortLzb.Text
         .PortAdrLzb = NPortAdrLzb.Value
         .PinLzb = NPinLzb.Value
         .PinLzbMode = NPinLzbMode.Value
         .PortAdrMont = NLptxAdrMont.Value
         .LzbWait = NLzbWait.Value
         .PixelKamera = N_PixelKamera.Value
         .DslrPort = CbPortDslr.Text
         .DslrPortAdr = NDslrPortAdr.Value
         .DslrPin = NDslrPin.Value
         .DslrComPortMode = CbDslrComPortMode.SelectedIndex
         .WcRaw = CbWcRaw.SelectedIndex
         .ExifUpdate = CbExif.Checked
         .lPulseGuide = cbPulseGuide.Checked
         .Modell = CbModell.SelectedIndex
         .ComLzbExp = CbLzbComExp.SelectedIndex
         .ComLzbModeOn = CbLzbComModeOn.SelectedIndex
         .Save()
         ' The check runs on the values just saved, so a duplicate pin is reported but does not
         ' stop the save.
         PinCheck(.PortMont, .PortAdrMont, .Pinout, .Pinin, .PortAdrLzb, .PinLzbMode, .PinLzb, .DslrPort, .DslrPortAdr, .DslrPin)
      End With
   End Sub

   Private Sub Coloractive_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Coloractive.Click
      If ColorDialog.ShowDialog = Windows.Forms.DialogResult.OK Then
         Coloractive.BackColor = ColorDialog.Color
      End If
   End Sub

   ''' <summary>
   ''' A mount port starting with "COM" means serial guiding: the main form's guide group and
   ''' connect buttons are enabled and the LPT pin fields are disabled. Any other text is treated as
   ''' parallel guiding, which closes an open mount serial port and reverses those states.
   ''' </summary>
   Private Sub Port_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbPortMont.SelectedIndexChanged
      If Mid(cbPortMont.Text, 1, 3) = "COM" Then   'guiding über com port
         Mainform.Gb_Guide.Enabled = True
         Mainform.TS_Trennen.Enabled = True : Mainform.TS_Verbinden.Enabled = True
         PinOut.Enabled = False : PinIn.Enabled = False
         CbModell.Enabled = True : CbMcu8x.Enabled = True
         cbPulseGuide.Enabled = True : CB_Direction.Enabled = True
      Else                                         'guiding über LPT Port
         If Mainform.SerialPortMont.IsOpen Then Mainform.SerialPortMont.Close()  'Montierung serialport schliessen
         Mainform.Gb_Guide.Enabled = False
         Mainform.TS_Trennen.Enabled = False : Mainform.TS_Verbinden.Enabled = False
         Mainform.Tabstrip.Enabled = True
         PinOut.Enabled = True : PinIn.Enabled = True
         CbModell.Enabled = False : CbMcu8x.Enabled = False
         cbPulseGuide.Enabled = False : CB_Direction.Enabled = False
      End If
      ' For a fixed LPT entry the address comes from characters 6 to 9 of the text read as hex,
      ' e.g. "LPT1(0378)" gives "0378", so Val("&H0378&") = 888; "LPT2(0278)" gives 632 and
      ' "LPT3(03BC)" gives 956. The trailing & makes Val read it as a Long.
      If cbPortMont.Text = "LPTx" Then NLptxAdrMont.Enabled = True Else NLptxAdrMont.Value = (Val("&H" & Mid(cbPortMont.Text, 6, 4) & "&")) : NLptxAdrMont.Enabled = False  'adresse aus combobox text adresse setzen
      If CbPortLzb.Text = String.Empty Then NPortAdrLzb.Value = 0
      PinCheck(cbPortMont.Text, NLptxAdrMont.Value, PinOut.Value, PinIn.Value, NPortAdrLzb.Value, NPinLzbMode.Value, NPinLzb.Value, CbPortDslr.Text, NDslrPortAdr.Value, NDslrPin.Value)
   End Sub

   Private Sub BDslr_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BDslr.Click
      ' Open/Show im Forms Designer das "File/Files/Ordner suchen" Objekt OpenFileDialog auswählen
      ' dort ist ein Filter-Text gespeichert , der bestimmt welche Dateiarten gefunden werden,
      ' falls auch Ordner gefunden werden sollen dann oder alle Dateien dann : Filename("*.*")
      OpenFileDialog.InitialDirectory = FileIO.SpecialDirectories.ProgramFiles
      If OpenFileDialog.ShowDialog = Windows.Forms.DialogResult.OK Then
         TbDslr.Text = OpenFileDialog.FileName
      End If
   End Sub


   Private Sub BWebcam_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BWebcam.Click
      OpenFileDialog.InitialDirectory = FileIO.SpecialDirectories.ProgramFiles
      If OpenFileDialog.ShowDialog = Windows.Forms.DialogResult.OK Then
         TbWebcam.Text = OpenFileDialog.FileName
      End If
   End Sub

   Private Sub BPlanetarium_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BPlanetarium.Click
      OpenFileDialog.InitialDirectory = FileIO.SpecialDirectories.ProgramFiles
      If OpenFileDialog.ShowDialog = Windows.Forms.DialogResult.OK Then
         TbPlanetarium.Text = OpenFileDialog.FileName
      End If
   End Sub

   Private Sub BDslrOrdner_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BDslrOrdner.Click
      FolderBrowserDialog.RootFolder = Environment.SpecialFolder.MyDocuments
      If FolderBrowserDialog.ShowDialog = Windows.Forms.DialogResult.OK Then
         TbDslrOrdner.Text = FolderBrowserDialog.SelectedPath
      End If
   End Sub

   Private Sub BWebcamOrdner_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BWebcamOrdner.Click
      FolderBrowserDialog.RootFolder = Environment.SpecialFolder.MyDocuments
      If FolderBrowserDialog.ShowDialog = Windows.Forms.DialogResult.OK Then
         TbWebcamOrdner.Text = FolderBrowserDialog.SelectedPath
      End If
   End Sub


   ''' <summary>
   ''' The tooltip repeats the whole path, so it can be read even when the box is narrower than the
   ''' text.
   ''' </summary>
   Private Sub TbDslr_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TbDslr.TextChanged
      ToolTip.SetToolTip(TbDslr, TbDslr.Text)
   End Sub

   Private Sub TbDslrOrdner_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TbDslrOrdner.TextChanged
      ToolTip.SetToolTip(TbDslrOrdner, TbDslrOrdner.Text)
   End Sub

   Private Sub TbWebcam_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TbWebcam.TextChanged
      ToolTip.SetToolTip(TbWebcam, TbWebcam.Text)
   End Sub

   Private Sub TbWebcamOrdner_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TbWebcamOrdner.TextChanged
      ToolTip.SetToolTip(TbWebcamOrdner, TbWebcamOrdner.Text)
   End Sub

   Private Sub TbPlanetarium_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TbPlanetarium.TextChanged
      ToolTip.SetToolTip(TbPlanetarium, TbPlanetarium.Text)
   End Sub

   ''' <summary>
   ''' For a fixed LPT entry the address is parsed from the text as for the mount port and the field
   ''' locked; "LPTx" unlocks it; an empty text resets it to 0.
   ''' </summary>
   Private Sub CbPortLzb_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CbPortLzb.TextChanged
      If CbPortLzb.Text = "LPTx" Then NPortAdrLzb.Enabled = True Else If CbPortLzb.Text.StartsWith("LPT") Then NPortAdrLzb.Value = (Val("&H" & Mid(CbPortLzb.Text, 6, 4) & "&")) : NPortAdrLzb.Enabled = False  'adresse aus combobox text adresse setzen
      If CbPortLzb.Text = String.Empty Then NPortAdrLzb.Value = 0  'adresse zurücksetzen
      ' A COM port needs no base address or pin numbers, only the two COM mode lists.
      If CbPortLzb.Text.StartsWith("COM") Then               ' bei com port 2 nicht benötigte pins disablen
         NPortAdrLzb.Value = 0 : NPortAdrLzb.Enabled = False
         LbPin2.Enabled = False : LbPin3.Enabled = False
         NPinLzbMode.Enabled = False : NPinLzb.Enabled = False
         CbLzbComExp.Enabled = True : CbLzbComModeOn.Enabled = True
         ' Index 0 is replaced by defaults 3 and 4; an exception, e.g. when the list has fewer
         ' items, is ignored and leaves the index unchanged.
         Try
            If CbLzbComExp.SelectedIndex = 0 Then CbLzbComExp.SelectedIndex = 3
            If CbLzbComModeOn.SelectedIndex = 0 Then CbLzbComModeOn.SelectedIndex = 4
         Catch ex As Exception
         End Try
      Else : LbPin2.Enabled = True : LbPin3.Enabled = True
         NPinLzbMode.Enabled = True : NPinLzb.Enabled = True
         CbLzbComExp.Enabled = False : CbLzbComModeOn.Enabled = False
      End If
   End Sub

   ''' <summary>
   ''' An LPT port forces COM mode index 0 and locks the mode list; its address is parsed like the
   ''' mount port's unless it is "LPTx". Only text starting with "com", in any case, selects mode 1
   ''' and unlocks the list.
   ''' </summary>
   Private Sub CbDslrPort_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CbPortDslr.TextChanged
      If Mid(CbPortDslr.Text, 1, 3) = "LPT" Then
         CbDslrComPortMode.SelectedIndex = 0
         NDslrPin.Enabled = True
         If Mid(CbPortDslr.Text, 1, 4) = "LPTx" Then NDslrPortAdr.Enabled = True Else NDslrPortAdr.Value = (Val("&H" & Mid(CbPortDslr.Text, 6, 4) & "&")) : NDslrPortAdr.Enabled = False  'adresse aus combobox text adresse setzen
         CbDslrComPortMode.Enabled = False
         LbPin1.Enabled = True : NDslrPin.Enabled = True
      Else
         NDslrPortAdr.Value = 0 : NDslrPortAdr.Enabled = False : NDslrPin.Enabled = False
         If CbPortDslr.Text.ToLower.StartsWith("com") Then CbDslrComPortMode.Enabled = True : CbDslrComPortMode.SelectedIndex = 1 : LbPin1.Enabled = False : NDslrPin.Enabled = False
      End If
      If CbPortDslr.Text = String.Empty Then NDslrPortAdr.Value = 0 : CbDslrComPortMode.SelectedIndex = 0       'adresse und port zurücksetzen
      PinCheck(cbPortMont.Text, NLptxAdrMont.Value, PinOut.Value, PinIn.Value, NPortAdrLzb.Value, NPinLzbMode.Value, NPinLzb.Value, CbPortDslr.Text, NDslrPortAdr.Value, NDslrPin.Value)
   End Sub


   ''' <summary>
   ''' Empty handler; the restart notice comes from DropDownClosed instead.
   ''' </summary>
   Private Sub CbLanguage_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CbLanguage.SelectedIndexChanged
   End Sub

   ''' <summary>
   ''' Shown on every closing of the list, whether or not the language changed.
   ''' </summary>
   Private Sub CbLanguage_DropDownClosed(ByVal sender As Object, ByVal e As System.EventArgs) Handles CbLanguage.DropDownClosed
      MessageBox.Show(Mainform.ClLang.Text("LangRestart"), Mainform.ClLang.Text("Hinweis"), MessageBoxButtons.OK, MessageBoxIcon.Information)
   End Sub

   ''' <summary>
   ''' Counts how often each pin 0 to 9 is used on the same parallel address and shows an error for
   ''' each pin from 2 to 9 used more than once. pincount covers everything sharing the mount's LPT
   ''' address; wiepincount covers the LZB address when it differs from the mount's. Pin values are
   ''' used directly as array indexes.
   ''' </summary>
   Public Sub PinCheck(ByVal portmont As String, ByVal adrmont As Integer, ByVal pinout As Integer, ByVal pinin As Integer, ByVal adrlzb As Integer, ByVal pinlzbmode As Integer, ByVal pinlzb As Integer, _
                       ByVal portdslr As String, ByVal adrdslr As Integer, ByVal pindslr As Integer)
      Dim i As Integer
      Dim pincount(9) As Integer
      Dim wiepincount(9) As Integer

      For i = 0 To 9
         pincount(i) = 0               ' pinusage 
         wiepincount(i) = 0            ' wiederholung einer benutzung
      Next

      ' A mount on a COM port has no LPT address, so only the LZB group in the second block can be
      ' checked.
      If Mid(portmont, 1, 3) <> "LPT" Then adrmont = 0   ' wenn kein LPT Port gewählt grundadresse nicht benötigt
      If adrmont > 0 Then             'nur prüfen wenn Port berechtigt ansonsten gilt nur der Lzbport mit seinen pins
         pincount(pinout) = pincount(pinout) + 1
         pincount(pinin) = pincount(pinin) + 1      'isb alle benutzen den gleichen port
         If adrmont = adrlzb Then                   'nur den lzb port setzen wenn auf derselben adresse wie steuerung
            ' A mode pin of 0 or 1 is not counted, so only values above 1 take part in the check.
            If pinlzbmode > 1 Then pincount(pinlzbmode) = pincount(pinlzbmode) + 1
            pincount(pinlzb) = pincount(pinlzb) + 1
         End If
         ' The DSLR pin counts here only when the DSLR port is LPT and has the same address as the
         ' mount.
         If adrmont = adrdslr And Mid(portdslr, 1, 3) = "LPT" Then  'Pin zählen wenn adressengleich und lpt port
            pincount(pindslr) = pincount(pindslr) + 1
         End If
      End If

      ' Example: mount at 888 and LZB at 632 with LZB pin 3 and mode pin 3 give wiepincount(3) =
      ' 2, so pin 3 is reported; with the mount at 888 and pin out and pin in both 2, pincount(2)
      ' = 2 reports pin 2.
      If adrmont <> adrlzb Then              ' nur wenn auf verschiedenen LTP_Adressen
         If pinlzbmode > 1 Then wiepincount(pinlzbmode) = wiepincount(pinlzbmode) + 1
         wiepincount(pinlzb) = wiepincount(pinlzb) + 1
         If adrlzb = adrdslr And Mid(portdslr, 1, 3) = "LPT" Then  'Pin zählen wenn adressengleich und LPT Port
            wiepincount(pindslr) = wiepincount(pindslr) + 1
         End If
      End If

      For i = 2 To 9
         If pincount(i) > 1 Or wiepincount(i) > 1 Then
            MessageBox.Show(Mainform.ClLang.Text("PinDoppelt") + " " + i.ToString, Mainform.ClLang.Text("Fehler"), MessageBoxButtons.OK, MessageBoxIcon.Error)
         End If
      Next
   End Sub

   ''' <summary>
   ''' One handler for all five pin fields, so any pin change re-runs the check on the current,
   ''' unsaved control values.
   ''' </summary>
   Private Sub NDslrPin_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles NDslrPin.ValueChanged, NPinLzb.ValueChanged, NPinLzbMode.ValueChanged, PinOut.ValueChanged, PinIn.ValueChanged
      PinCheck(cbPortMont.Text, NLptxAdrMont.Value, PinOut.Value, PinIn.Value, NPortAdrLzb.Value, NPinLzbMode.Value, NPinLzb.Value, CbPortDslr.Text, NDslrPortAdr.Value, NDslrPin.Value)
   End Sub

   ''' <summary>
   ''' Unlike the other controls, this choice goes into My.Settings at once, before OK is pressed.
   ''' </summary>
   Private Sub CbWcRaw_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CbWcRaw.SelectedIndexChanged
      My.Settings.WcRaw = CbWcRaw.SelectedIndex
   End Sub

   ''' <summary>
   ''' The dialog is closed after loading, whether or not a file was chosen.
   ''' </summary>
   Private Sub B_Load_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_Load.Click
      SettingsLoad()
      Me.Close()
   End Sub

   ''' <summary>
   ''' The open dialog starts in the folder and with the name, without extension, of the current
   ''' settings file; ClSettings loads only after OK with a non-empty file name.
   ''' </summary>
   Public Sub SettingsLoad()
      OfdSettings.InitialDirectory = IO.Path.GetDirectoryName(Mainform.ClSettings.SettingsFileName) ' settingsdirectory  
      OfdSettings.FileName = IO.Path.GetFileNameWithoutExtension(Mainform.ClSettings.SettingsFileName)  ' dateiname im save dialog
      If OfdSettings.ShowDialog = Windows.Forms.DialogResult.OK And OfdSettings.FileName <> String.Empty Then
         Mainform.ClSettings.Load(OfdSettings.FileName)
      End If
   End Sub
   Private Sub btSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btSave.Click
      SettingsSave()
   End Sub

   Public Sub SettingsSave()
      ' The current control values are stored before the file is written, so the saved file
      ' matches what the dialog shows. Called from the main menu, the dialog is hidden, so its
      ' controls first take the current settings.
      If Not Visible Then OptionsLoad()
      ' The dialog starts in the main form's data directory. If it is cancelled, nothing is
      ' stored, not even the control values.
      SaveFileDialog.InitialDirectory = Mainform.FokuspokusDataDirectory ' settingsdirectory wird voreingestellt
      If SaveFileDialog.ShowDialog = Windows.Forms.DialogResult.OK Then
         saveSettings()    'Einstellungen Speichern
         Mainform.saveSettings()    'Einstellungen Speichern
         Mainform.ClSettings.Save(SaveFileDialog.FileName)
      End If
   End Sub
End Class
