' Event handlers on the main form drive the telescope guiding panel, the webcam window, periodic
' mount polling, the planetarium program, picture and video recording, long exposure (LzB)
' switching through parallel port bits, undoing the last move, and form colour themes. Many menu
' items and toolbar buttons mirror each other's Checked state, and whichever handler owns the work
' does it once. SerialPortWritten, SerialPortWrittenTime and SerialPortAnswerTime are shared with
' the serial code to tell whether the mount answered. LastRa and LastDec are cleared or reversed
' whenever the image orientation changes. GuidePulseFocus and FocusTimeFocus switch which panel
' looks active, and most guide controls call one of them last.
#Region "Imports"

Imports System.Globalization 'For CultureInfo
Imports System.Math
Imports System.IO 'FileIO
Imports System.Threading 'For Thread.Sleep
Imports System.Deployment.Application 'ClickOnce
Imports Microsoft.Win32 'Zugriff auf Registry
Imports System.Security.AccessControl 'Zugriff auf Registry

#End Region 'Imports

Partial Public Class Mainform
    Inherits System.Windows.Forms.Form

#Region "GuidePulse"

    ''' <summary>
    ''' Halves the guide pulse width, clamped to the control's Minimum, e.g. 40 becomes 20, and 15
    ''' with a minimum of 10 becomes 10.
    ''' </summary>
    Private Sub B_Iminus_Calc()
        N_GuideWidth.Value = Math.Max(N_GuideWidth.Value / 2 , N_GuideWidth.Minimum)
		GuidePulseFocus
    End Sub
    
    
    Private Sub B_Iplus_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        'Guidespeed doubeln
        B_Iplus_calc
    End Sub
    
    Private Sub B_Iplus_calc
        ' Doubles the pulse width, clamped to Maximum, e.g. 600 with a maximum of 1000 becomes
        ' 1000 rather than 1200.
        N_GuideWidth.Value = Math.Min(N_GuideWidth.Value * 2, N_GuideWidth.Maximum)
		GuidePulseFocus
    End Sub

	Private Sub B_Fplus_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles B_Fplus.Click
		' The focus time is changed first and the focus panel is then shown as active, so keyboard
		' input keeps going to N_Focustime.
		N_Focustime_plus
		FocusTimeFocus
	End Sub
	
	Private Sub B_Fminus_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles B_Fminus.Click
		N_Focustime_minus
		FocusTimeFocus
	End Sub

#End Region 'GuidePulse

#Region "Webcam"

    Private Sub MWebcam_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MWebcam.CheckedChanged
        ' Opening the webcam window docks it to the right edge of this form. It keeps this form's
        ' top edge and its own size.
        If MWebcam.Checked 
            SetColor(FormWebcam)
            ClLang.UiTranslate(FormWebcam, FormWebcam.ToolTip1)
            Dim NewPos As New Rectangle
            ' Manual start position is needed, or Show would ignore the Bounds set below.
            FormWebcam.StartPosition = FormStartPosition.Manual
			' Worked example: this form at X=100, Y=50 with width 800 puts the webcam window at
			' X=900, Y=50.
			NewPos = Bounds

		    'MEMO: Set new width and height according to the docked form's width and height
			NewPos.Width = FormWebcam.Width
			NewPos.Height = FormWebcam.Height
			
			'MEMO: Use Offset to shift the docked form to the top-right of x and y position of this form
			'Offset (the form executing Me)
			NewPos.Offset(Width, 0)
			
			'MEMO: Set new x and y position according to the values calculated by Offset
			FormWebcam.Bounds = NewPos

            FormWebcam.Tag = "Kamera 1"
            FormWebcam.NBrennweite.Value = My.Settings.Brennweite
            FormWebcam.Text = ClLang.Text("Kamera1")
            FormWebcam.Show
            ' Keeps the toolbar button in step with the menu item. CheckedChanged only fires on a
            ' real change, so BWebcam_Click setting MWebcam back to the same value does not loop.
            BWebcam.Checked = True
        Else
            BWebcam.Checked = False
            FormWebcam.Close
        End If
        ' Stores the window state so it can be restored on the next start.
        My.Settings.ViewWebcam = MWebcam.Checked
    End Sub

    Private Sub BWebcam_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BWebcam.CheckedChanged
        MWebcam.Checked = BWebcam.Checked
    End Sub

#End Region 'Webcam

#Region "Declination"

	''' <summary>
	''' Connection watchdog and position poll: each tick checks whether the mount answered the
	''' previous command and then sends one new query.
	''' </summary>
	Private Sub TimerDeklination_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TimerDeklination.Tick
		Dim TimeDiff As TimeSpan = SerialPortWrittenTime - SerialPortAnswerTime
        Try
			' An answer time older than the write time means nothing came back since the last
			' query. The first miss shows a warning and clears Lx200Verbunden. A miss while
			' already disconnected only updates the status bar and stops the timer.
			If SerialPortAnswerTime < SerialPortWrittenTime
				If Lx200Verbunden
					Lx200Verbunden = False
                    MessageBox.Show(My.Settings.PortMont + ClLang.Text("Lx200Getrennt"), ClLang.Text("Hinweis"), MessageBoxButtons.OK, MessageBoxIcon.Warning)
				Else
					TSS_Message.Text = ClLang.Text("KeineVerbindung") + " " + SerialPortMont.PortName
					TimerDeklination.Stop
				End If
				BVerbinden.Image = My.Resources.disconnect
				SerialPortMont.Close

				' Search buttons on the webcam form need a live mount connection, so they follow
				' the connection state.
				Lx200_Verbindung_Feldauswahl(False)
			Else
				BVerbinden.Image = My.Resources.connect
				Lx200_Verbindung_Feldauswahl(True)
			End If
            SerialPortWrittenTime = Date.Now
            ' Dec and RA queries alternate, one per tick. The first RA query also slows polling to
            ' 10 seconds for all later ticks.
            If SerialPortWritten <> LGetTelescopeDec
                Lx200_Send(LGetTelescopeDec)
                SerialPortWritten = LGetTelescopeDec
				SerialPortWrittenTime = Date.Now
            Else
                Lx200_Send(LGetTelescopeRa)
                SerialPortWritten = LGetTelescopeRa
				SerialPortWrittenTime = Date.Now	
				
				TimerDeklination.Interval = 10000
            End If
		Catch ex As Exception
		End Try
	End Sub
	
	''' <summary>
	''' Enables or disables the search controls on the webcam form, and mirrors the state in the
	''' port checkbox on FormTecInfo.
	''' </summary>
	Private Sub Lx200_Verbindung_Feldauswahl(ByVal verbunden As Boolean)
		FormWebcam.BSuchen.Enabled = verbunden
		FormWebcam.MSuchen.Enabled = verbunden
		FormWebcam.BSuchenBeenden.Enabled = verbunden
		FormWebcam.MSuchenBeenden.Enabled = verbunden
		FormTecInfo.CbComTeleskopOpen.Checked = verbunden
    End Sub

    Private Sub CB_EW_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CB_EW.CheckedChanged
        'Richtung Ost/West umkehren
		LastDec = Umkehrrichtung(LastDec)
        Cb_Ew_Checked
		GuidePulseFocus
    End Sub
    
    Public Sub Cb_Ew_Checked()
        If CB_EW.Checked
            Lx200_Send(LOrientationLeft)
        Else
            Lx200_Send(LOrientationRight)
        End If
    End Sub

#End Region 'Declination

#Region "NotizToolstripMenu"

	Private Sub PC_Notiz_Exited(ByVal sender As Object, ByVal e As System.EventArgs) Handles PC_Notiz.Exited
		' Unchecking the toolbar button also unchecks M_Notiz through TSB_Notiz_CheckedChanged.
		TSB_Notiz.Checked = False
	End Sub
    
    Private Sub TSB_Notiz_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TSB_Notiz.CheckedChanged
        M_Notiz.Checked = TSB_Notiz.Checked
    End Sub
    
#End Region 'NotizToolstripMenu

#Region "Planetarium"
    
    Private Sub MPlanetarium_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MPlanetarium.CheckedChanged
        'Button bei Menu Checked Change eingestellt
        BPlanetarium.Checked = MPlanetarium.Checked
        ' Stored last directions are cleared because the mount may be moved while the planetarium
        ' owns the port.
        LastRa = String.Empty
        LastDec = String.Empty

        If MPlanetarium.Checked Then
			' Emptying the last written command restarts the Dec/RA alternation of
			' TimerDeklination.
			SerialPortWritten = String.Empty
            PrPlanetarium.StartInfo.FileName = My.Settings.ProgPlanetarium
			' Only the exact names ciel.exe and Ciel.exe get start coordinates; other spellings or
			' programs start without new arguments.
			If Path.GetFileName(PrPlanetarium.StartInfo.FileName) = ("ciel.exe") Or Path.GetFileName(PrPlanetarium.StartInfo.FileName) = ("Ciel.exe") Then  
				' On the first call, coordinates are passed only if the position is away from the
				' origin. RA 0.2 with Dec 3 passes nothing, and RA 5.5 passes them. On later calls
				' they are always passed.
				If Not PlanetariumFirstCall Or Rektaszension > 0.333 Or Abs(DeklinationGrad) > 5
					Dim US As New System.Globalization.CultureInfo("en-US")
					' en-US formatting forces a decimal point, e.g. Dec -12.5 and RA 5.5 give "-w
					' 30.000 -de -12.500 -ar 5.5000".
					PrPlanetarium.StartInfo.Arguments = "-w 30.000 -de " & String.Format(US, "{0:F3}", DeklinationGrad) & " -ar " & String.Format(US, "{0:F4}", Rektaszension)
				End If
				PlanetariumFirstCall = False
			End If
            PrPlanetarium.StartInfo.WorkingDirectory = Path.GetDirectoryName(My.Settings.ProgPlanetarium)
            Try
                CbGuideExact.Checked = False
				' The mount is disconnected before launch so the planetarium can open the serial
				' port itself.
				Lx200_Trennen
                PrPlanetarium.Start
            Catch ex As Exception
                MessageBox.Show(ClLang.Text("PlanetariumNichtGefunden") + " " + PrPlanetarium.StartInfo.FileName, ClLang.Text("Fehler"), MessageBoxButtons.OK, MessageBoxIcon.Warning)
                ' If the start fails, the mount is reconnected and the menu is unchecked. This
                ' re-enters this handler, and its Kill attempt fails silently.
                Lx200_verbinden
                MPlanetarium.Checked = False
            End Try
        Else
            Try
                ' Errors are ignored, e.g. when the process has already exited or was never
                ' started.
                PrPlanetarium.Kill
            Catch ex As Exception
            End Try
		End If
    End Sub
  
    Private Sub MAnzeige_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MAnzeige.Click
        ' The planetarium entry is enabled each time the display menu is clicked, and only when a
        ' program path is configured.
        If My.Settings.ProgPlanetarium = String.Empty Then
            MPlanetarium.Enabled = False
        Else 
            MPlanetarium.Enabled = True
        End If
    End Sub

    Private Sub PrPlanetarium_Exited(ByVal sender As Object, ByVal e As System.EventArgs) Handles PrPlanetarium.Exited
        ' When the planetarium closes, the menu is unchecked and the mount connection is taken
        ' back.
        MPlanetarium.Checked = False
        Lx200_verbinden
    End Sub
    
    Private Sub BPlanetarium_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BPlanetarium.Click
        MPlanetarium.Checked = BPlanetarium.Checked
    End Sub

#End Region 'Planetarium

#Region "Anschlag"
    
	Private Sub TSB_Anschlag_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TSB_Anschlag.Click
        MAnschlag.Checked = TSB_Anschlag.Checked
    End Sub
#End Region 'Anschlag

#Region "Guiding"

    Private Sub CB_GuideSpeed_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CB_GuideSpeed.SelectedIndexChanged
        ' A new guide speed may change which pulse inputs are enabled, so the pulse is
        ' recalculated after that.
        N_GuidePulseEnable
		N_GuidePulse_Berechnen
		GuidePulseFocus
    End Sub

    Private Sub CB_NS_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CB_Aufrecht.CheckedChanged
        'Richtung Nord/Süd umkehren
        LastRa = Umkehrrichtung(LastRa)
        LastDec = Umkehrrichtung(LastDec)
		GuidePulseFocus
	End Sub

    Private Sub CBDrehung_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CBDrehung.CheckedChanged
        'Aufrecht/Horizontal Position
		GuidePulseFocus
		' Rotating the image makes stored directions and moon tracking data invalid, so both are
		' reset and the webcam picture is redrawn.
		LastRa = String.Empty
        LastDec = String.Empty
        ClMoonTrack.Reset
        FormWebcam.PbWebcam.Invalidate
    End Sub
    
    ''' <summary>
    ''' Marks the guide panel as active with a raised border and gives B_GuideStop the focus.
    ''' FocusTimeFocus does the reverse.
    ''' </summary>
    Private Sub GuidePulseFocus
        B_GuideStop.Focus
        PanelGuide.BorderStyle = BorderStyle.Fixed3D
        PanelFocus.BorderStyle = BorderStyle.None
        PanelGuide.SendToBack
        PanelFocus.SendToBack
    End Sub

#End Region 'Guiding

#Region "Focus"

    Public Sub FocusTimeFocus
        N_Focustime.Focus        
        PanelGuide.BorderStyle = BorderStyle.None
        PanelFocus.BorderStyle = BorderStyle.Fixed3D
        PanelGuide.SendToBack
        PanelFocus.SendToBack
    End Sub

#End Region 'Focus

#Region "Videoaufnahme"

	Private Sub BVrecFolder_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BVrecFolder.Click, TbVrecFolder.Click
        'Ordner für Bilder wählen
        If My.Settings.VRecFolder <> String.Empty Then
            ' The last used folder is preselected; an empty setting leaves the dialog default.
            FolderBrowserDialog.SelectedPath = My.Settings.VRecFolder
        End If
        
        FolderBrowserDialog.RootFolder = Environment.SpecialFolder.MyDocuments
        If FolderBrowserDialog.ShowDialog() = DialogResult.OK Then 'Ordnerauswahl wurde bestätigt
			TbVrecFolder.Text = FolderBrowserDialog.SelectedPath
			' The folder is stored only when the dialog is confirmed.
			My.Settings.VRecFolder = FolderBrowserDialog.SelectedPath
		End If
		
    End Sub

	Private Sub BVrecPicStart_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BVrecPicStart.Click
        'Bildaufnahme starten
        'Bildaufnahme beginnen und protokollieren
        If TbVrecName.Text <> String.Empty And TbVrecFolder.Text <> String.Empty
            
            If BVrecPicStart.Text = ClLang.Text("Start")
                'Start
                FormLog.AddLogLine(ClLang.Text("Start"), sender)
                BVrecPicStart.Text = ClLang.Text("Stopp")
                
                'Kamera 1 auswählen
                NPanoCount.Value = 0
                ' Checking MWebcam opens and docks the camera window through MWebcam_Click before
                ' recording begins.
                MWebcam.Checked = True

                'reset trackdaten
                ClMoonTrack.Reset
				
                FormWebcam.MWebcam.Checked = True
                
                FormWebcam.VRecPicStart
                
				' Recording settings are locked so they cannot change while pictures are being
				' taken.
				BVRecVidStart.Enabled = False
				NVrecNrPic.Enabled = False 
				CbLzb.Enabled = False
				TbVrecFolder.Enabled = False
				TbVrecName.Enabled = False
				CbVrecExt.Enabled = False
				CbPano.Enabled = False
				CbPanoStartPos.Enabled = False
				NPanoOverlap.Enabled = False
				BVrecFolder.Enabled = False
                FormWebcam.BWebcam.Enabled = False
				FormWebcam.MWebcam.Enabled = False
                FormWebcam.MWebcamExt.Enabled = False
                FormWebcam.MDslrExt.Enabled = False
                FormWebcam.MBeobachten.Enabled = False
                FormWebcam.MOpen.Enabled = False
                
                TSS_Message.Text = ClLang.Text("AufnahmeGestartet")
            Else
                'Stopp
                FormLog.AddLogLine(ClLang.Text("Stopp"), sender)
                ' Stopping resets the panorama choice to its first entry and shortens the panorama
                ' timer before the webcam form stops recording.
                CbPano.SelectedIndex = 0
                FormWebcam.TimerPano.Interval = 100
                FormWebcam.VRecPicStop
            End If
        Else
            MessageBox.Show(ClLang.Text("DateinameFehlt"), ClLang.Text("Hinweis"), MessageBoxButtons.OK, MessageBoxIcon.Stop)
        End If
    End Sub
    
	Private Sub BVRecVidStart_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BVRecVidStart.Click
        If TbVrecName.Text <> String.Empty And TbVrecFolder.Text <> String.Empty
			If BVRecVidStart.Text = ClLang.Text("Start")
				'Start
                FormLog.AddLogLine(ClLang.Text("Start"), sender)
				' Zoom is reset to 100 before video starts.
				FormWebcam.ZoomValueChange(100)
                'Kamera 1 auswählen
                NPanoCount.Value = 0
                MWebcam.Checked = True
				FormWebcam.MWebcam.Checked = True

				' LzB stays available during video but starts unchecked, and exact guiding is
				' turned off.
				BVrecPicStart.Enabled = False
				CbLzb.Checked = False
				CbLzb.Enabled = True
				CbGuideExact.Checked = False

				'reset track
				ClMoonTrack.Reset
				FormWebcam.VRecVidStart
			Else
                'Stop
                FormLog.AddLogLine(ClLang.Text("Stopp"), sender)
                CbPano.SelectedIndex = 0
                FormWebcam.TimerPano.Interval = 100

                FormWebcam.VRecVidStopAll
			End If
		Else
            MessageBox.Show(ClLang.Text("DateinameFehlt"), ClLang.Text("Hinweis"), MessageBoxButtons.OK, MessageBoxIcon.Stop)
		End If
	End Sub
#End Region

#Region "LetzteAusrichtung"

     Private Sub LetzteAusrichtungRückToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MLetzteAusrichtungRück.Click, BLetzte.Click
        'Letzte Ausrichtung rückgängig machen
		TssRa.Text = String.Empty
		TssDec.Text = String.Empty
		' Undo runs only if a last move was recorded. It restores the guide speed of that move and
		' drives both axes the opposite way with the same pulses, e.g. "e" 200 and "n" 0 become
		' "w" 200 and "s" 0.
		If LastMovePulse1 > 0 Or LastMovePulse2 > 0 Then
			GuideStop
			Guidespeed_einstellen(LastGuideSpeed)
			GuideMove(Umkehrrichtung(LastMoveDir1), LastMovePulse1, Umkehrrichtung(LastMoveDir2), LastMovePulse2)
    	End If

    End Sub
    
    ''' <summary>
    ''' Matches only lowercase e, w, n and s. Any other value, including upper case or empty, is
    ''' returned unchanged.
    ''' </summary>
    Public Function Umkehrrichtung(ByVal Dir As String) As String
		Dim NewDir As String = Dir
		If Dir = ("e") Then
			NewDir = ("w")
		ElseIf Dir = ("w") Then
			NewDir = ("e")
		ElseIf Dir = ("n") Then
			NewDir = ("s")
		ElseIf Dir = ("s") Then
 			NewDir = ("n")
 		End If
 		Return NewDir
    End Function
    
#End Region 'LetzteAusrichtung

#Region "Speicherort Video/Bilder"
    
    Private Sub TbVrecFolder_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TbVrecFolder.TextChanged
        ' The tooltip shows the full path, which may be too long for the text box.
        ToolTip1.SetToolTip(TbVrecFolder, TbVrecFolder.Text)
    End Sub
    
#End Region 

#Region "LzB"
    
    Private Sub CbLzb_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CbLzb.CheckedChanged
        If CbLzb.Checked
            'check if Lzb-Port available
            If My.Settings.PortAdrLzb = 0
                MessageBox.Show(ClLang.Text("PortFehlt"), ClLang.Text("Fehler"), MessageBoxButtons.OK, MessageBoxIcon.Stop)
				CbLzb.Checked = False
				Exit Sub
            End If
            'at first set the different mode, first switch LZB off then on, as some Cameras remeber their mode
            SwitchOff(My.Settings.PortAdrLzb, My.Settings.PinLzbMode, My.Settings.PortLzb, CStr(My.Settings.ComLzbModeOn))
            SwitchOn(My.Settings.PortAdrLzb, My.Settings.PinLzb, My.Settings.PortLzb, CStr(My.Settings.ComLzbExp))

            FormWebcam.TimerLzbBel.Stop
            ' Exposure time is given in seconds, e.g. 2.5 gives a 2500 ms timer interval.
            FormWebcam.TimerLzbBel.Interval = CInt(1000 * NLzbTime.Value)
            'Make a countdown
            FormWebcam.TimerLzbBel.Start
            FormWebcam.TimerLzbPulse.Start
            LLzbCountdown.Visible = True
        Else

            ' Ending LzB puts both the mode and exposure lines back to their on state, and stops
            ' every LzB timer and dark frame subtraction.
            SwitchOn(My.Settings.PortAdrLzb, My.Settings.PinLzbMode, My.Settings.PortLzb, CStr(My.Settings.ComLzbModeOn))
            SwitchOn(My.Settings.PortAdrLzb, My.Settings.PinLzb, My.Settings.PortLzb, CStr(My.Settings.ComLzbExp))
            FormWebcam.TimerLzbBel.Stop
            FormWebcam.TimerLzbPulse.Stop
            FormWebcam.TimerLzbWait.Stop

            FormWebcam.TimerLzbCountdown.Stop
            FormWebcam.MDunkelbildabzugAktiv.Checked = False
		End If
        ' Runs after both branches, because the allowed number of guide pictures depends on the
        ' LzB state.
        NGuideNumPicsCheck
    End Sub

	''' <summary>
	''' Read-modify-write sets one bit and keeps the other pins. Pin n maps to bit n-2, so pin 5
	''' gives 8, and a port reading 5 is written back as 13. FormTecInfo.PortCheck runs even when
	''' nothing was written.
	''' </summary>
	Public Sub LptSetBit(ByVal PortAdr As Integer, ByVal Pin As Integer)
		Dim hexval As Integer
		Dim PortWert As Integer
		If PortAdr > 0 And Pin > 1 Then
			hexval = (2 ^ (Pin - 2))
			PortWert = Inp(PortAdr)
			hexval = hexval Or PortWert
			Out (PortAdr, hexval)
		End If	
		FormTecInfo.PortCheck
	End Sub
	
	Public Sub LptDelBit(ByVal PortAdr As Integer, ByVal Pin As Integer)
		Dim hexval As Integer
		Dim PortWert As Integer
		If PortAdr > 0 And Pin > 1 Then
			' The mask clears only the pin's bit within the low byte, e.g. pin 5 gives 247, and a
			' port reading 13 is written back as 5.
			hexval = 255 - (2 ^ (Pin - 2))
			PortWert = Inp(PortAdr)
			hexval = PortWert And hexval
			Out (PortAdr, hexval)
		End If	
		FormTecInfo.PortCheck
	End Sub

    Private Sub NLzbTime_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles NLzbTime.ValueChanged
        ' A running exposure is restarted with the new time by unchecking and rechecking CbLzb.
        If CbLzb.Checked
            CbLzb.Checked = False
            FormWebcam.TimerLzbBel.Interval = CInt(NLzbTime.Value * 1000)
            CbLzb.Checked = True
        End If
        ' The step is 0.5 only at exactly 0.5. From there up goes to 1.0, and later steps are
        ' whole seconds.
        If CDbl(NLzbTime.Value) = 0.5 Then
		    NLzbTime.Increment = 0.5D
        Else
		    NLzbTime.Increment = 1
		End If

    End Sub
    
#End Region

#Region "Vrec-Explore"
    
    Private Sub BVrecExplore_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BVrecExplore.Click
        ' The folder is quoted so a path with spaces is passed as a single argument.
        PrExplore.StartInfo.Arguments = """" & TbVrecFolder.Text & """"
        PrExplore.Start
    End Sub
    
#End Region


#Region "ColorChange"
    ''' <summary>
    ''' Applies one colour set to this form, a fixed list of other forms, the focus point list's
    ''' context menu, and FormKamera2 when it exists. The middle colour is saved to settings, and
    ''' all three colours are kept in the Cur fields for later use.
    ''' </summary>
    Private Sub SetAllFormsColor(ByVal backcolor As System.Drawing.Color, ByVal forecolor As System.Drawing.Color, ByVal midcolor As  System.Drawing.Color)
        SetAllControlsColor(Me, backcolor, forecolor, midcolor)
        SetAllControlsColor(FormFokuspunkt, backcolor, forecolor, midcolor)
        SetAllControlsColor(FormOptions, backcolor, forecolor, midcolor)
        SetAllControlsColor(FormWebcam, backcolor, forecolor, midcolor)
        SetAllControlsColor(FormPecLog, backcolor, forecolor, midcolor)
        SetAllControlsColor(FormLog, backcolor, forecolor, midcolor)
        SetAllControlsColor(AboutBox, backcolor, forecolor, midcolor)
        If LV_Fokuspunkte.ContextMenuStrip IsNot Nothing
            ContextMenuStripModify(LV_Fokuspunkte.ContextMenuStrip, backcolor, forecolor, midcolor)
        End If
        If FormKamera2 IsNot Nothing Then 
            SetAllControlsColor(FormKamera2, backcolor, forecolor, midcolor)
        End If

        My.Settings.Colorsync = midcolor
        
        LV_FokuspunkteBackcolor
        CurBackcolor = backcolor
        CurMidColor = midcolor
        CurForeColor = forecolor
    End Sub
    
    ''' <summary>
    ''' Selected rows use the middle colour; normal rows use the back and fore colours.
    ''' </summary>
    Private Sub DataGridViewModify(ByVal dgv As System.Windows.Forms.DataGridView, ByVal backcolor As System.Drawing.Color, ByVal forecolor As System.Drawing.Color, ByVal midcolor As  System.Drawing.Color)
        dgv.BackgroundColor = backcolor
        dgv.ForeColor = forecolor
        dgv.RowsDefaultCellStyle.BackColor = backcolor
        dgv.RowsDefaultCellStyle.ForeColor = forecolor
        dgv.RowsDefaultCellStyle.SelectionBackColor = midcolor
        dgv.RowsDefaultCellStyle.SelectionForeColor = forecolor
    End Sub
    
    Private Sub MenuStripModify(ByVal ms As System.Windows.Forms.MenuStrip, ByVal backcolor As System.Drawing.Color, ByVal forecolor As System.Drawing.Color, ByVal midcolor As  System.Drawing.Color)
        ms.BackColor = midcolor
        ms.ForeColor = forecolor
        Dim i As Integer
        Try
            ' Each top-level item is cast to ToolStripMenuItem. A failed cast ends the loop
            ' through the outer Catch, so later items keep their old colours.
            For i = 0 To ms.Items.Count - 1
                ms.Items(i).BackColor = midcolor
                ms.Items(i).ForeColor = forecolor
                DropdownItemsModify(CType(ms.Items(i), ToolStripMenuItem), backcolor, forecolor, midcolor)
            Next 
        Catch ex As Exception
        End Try
    End Sub

    Private Sub ContextMenuStripModify(ByVal ms As System.Windows.Forms.ContextMenuStrip, ByVal backcolor As System.Drawing.Color, ByVal forecolor As System.Drawing.Color, ByVal midcolor As  System.Drawing.Color)
        ms.BackColor = midcolor
        ms.ForeColor = forecolor
        Dim i As Integer
        Try
            ' Only menu items have their sub-items recoloured; the strip's own colours cover the
            ' other items.
            For i = 0 To ms.Items.Count - 1
                If TypeOf ms.Items(i) Is ToolStripMenuItem
                    DropdownItemsModify(CType(ms.Items(i), ToolStripMenuItem), backcolor, forecolor, midcolor)
                End If
            Next 
        Catch ex As Exception
        End Try
    End Sub
    
    ''' <summary>
    ''' Recurses depth-first through all sub-menus. Separators are coloured but not descended into.
    ''' The inner Try limits a failed cast to that item's children.
    ''' </summary>
    Private Sub DropdownItemsModify(ByVal ddi As System.Windows.Forms.ToolStripMenuItem, ByVal backcolor As System.Drawing.Color, ByVal forecolor As System.Drawing.Color, ByVal midcolor As  System.Drawing.Color)
        Dim i As Integer
        Try
            For i = 0 To ddi.DropDownItems.Count - 1
                ddi.DropDownItems(i).BackColor = midcolor
                ddi.DropDownItems(i).ForeColor = forecolor
                Try
                    If TypeOf (ddi.DropDownItems(i)) IsNot ToolStripSeparator
                        DropdownItemsModify(CType(ddi.DropDownItems(i), ToolStripMenuItem), backcolor, forecolor, midcolor)
                    End If
                Catch ex As Exception
                End Try
            Next
        Catch ex As Exception
        End Try
    End Sub
    
    Private Sub ButtonModify(ByVal buttn As System.Windows.Forms.Button, ByVal backcolor As System.Drawing.Color, ByVal forecolor As System.Drawing.Color, ByVal midcolor As  System.Drawing.Color)
        buttn.BackColor = midcolor
        Colorbutton = midcolor
        buttn.ForeColor = forecolor
        ' Turning off the visual style back colour is needed, or the button's BackColor would not
        ' be drawn. The last colour used is also kept in Colorbutton.
        buttn.UseVisualStyleBackColor = False
    End Sub
    
#End Region 'ColorChange
    
End Class
