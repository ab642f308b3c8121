' Connects the main form to the mount over SerialPortMont, sets guide and tracking speeds, sends
' timed guide pulses and reads back declination and right ascension. Lx200_move maps an on-screen
' direction through the eyepiece, upright and rotation checkboxes, scales the pulse for
' declination, backlash and the 8x correction, then sends the speed and the guide command. The
' guide width and guide pulse fields follow each other through two handlers; the GuidePulseCalc
' and GuideWidthCalc flags stop them from looping. Replies are queued to the UI thread and parsed
' by Lx200Answer, which uses SerialPortWritten to tell which query is being answered. LastSpeed is
' set to -1 on connect so the next Guidespeed_senden always sends a speed.
Imports System.Drawing.Drawing2D
Imports System.Drawing.Color
Imports System.Runtime.InteropServices
Imports System.Drawing.Imaging
Imports System.Math
Imports Microsoft.Win32
Imports VB = Microsoft.VisualBasic

Partial Public Class Mainform
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rounded pulses of 2 ms or less are ignored: nothing is sent and the ByRef Pulsetime keeps
    ''' the caller's value. Otherwise Pulsetime returns the final whole milliseconds that were
    ''' written into the command.
    ''' </summary>
    Private Sub Lx200_move(ByVal Dir As String, ByVal GuidePulse As Double, ByRef Pulsetime As Double)
        ' überprüfung ob zeit größer 2 msec um Tippsteuerung bei guide8 und guide16 zu verhindern
        If Int(GuidePulse + 0.5) > 2 Then
            ' Dir is the button direction ("n", "s", "e" or "w"); GuidePulseVZ starts equal to it
            ' and is remapped by each checkbox below.
            Dim GuidePulseVZ As String = Dir
            Dim Spiel As Double
            Dim SpielPuls As Integer
            ' Buttons deaktivieren, schnellen doppelklick verhindern
            GB_FokusImpuls.Enabled = False
            ' vorzeichen drehung ggf. ändern
            If CB_EW.Checked = True Then
                ' Okular geostet
                If Dir = "e" Then GuidePulseVZ = "w"
                If Dir = "w" Then GuidePulseVZ = "e"
            End If

            ' Upright swaps n and s, not upright swaps e and w. Combined with CB_EW, for example
            ' EW checked and not upright, "e" becomes "w" and then "e" again, so east goes out
            ' unchanged.
            If CB_Aufrecht.Checked Then
                If GuidePulseVZ = "n" Then GuidePulseVZ = "s" Else If GuidePulseVZ = "s" Then GuidePulseVZ = "n"
            Else ' aufrecht False
                If GuidePulseVZ = "e" Then GuidePulseVZ = "w" Else If GuidePulseVZ = "w" Then GuidePulseVZ = "e"
            End If

            ' Fotoschlitten drehung
            If CBDrehung.Checked Then
                ' Rotation turns the direction a quarter step, n to e, w to n, s to w and e to s,
                ' or the other way round when CB_EW is checked. Each Select Case assigns only
                ' once, so one input is never remapped twice.
                If Not CB_EW.Checked Then
                    Select Case GuidePulseVZ
                        Case "n"
                            GuidePulseVZ = "e"
                        Case "w"
                            GuidePulseVZ = "n"
                        Case "s"
                            GuidePulseVZ = "w"
                        Case "e"
                            GuidePulseVZ = "s"
                    End Select
                Else ' okular geostet und drehung
                    Select Case GuidePulseVZ
                        Case "n"
                            GuidePulseVZ = "w"
                        Case "w"
                            GuidePulseVZ = "s"
                        Case "s"
                            GuidePulseVZ = "e"
                        Case "e"
                            GuidePulseVZ = "n"
                    End Select
                End If
            End If

            ' The correction on the next statement divides east and west pulses by
            ' cos(declination). At 60° the cosine is 0.5, so 1000 ms becomes 2000 ms. A cosine of
            ' exactly 0 leaves the pulse as it is.
            Pulsetime = GuidePulse

            'nachkorrektur ra richtung
            If (GuidePulseVZ = "e" _
                Or GuidePulseVZ = "w") _
               AndAlso Cos(DeklinationGrad * PI / 180) <> 0 Then Pulsetime = Pulsetime / Cos(DeklinationGrad * PI / 180)

            ' Starts from the LGuideTime prefix; the mapped direction, a 4-digit millisecond count
            ' and "#" are appended later.
            Dim LGuide As String = LGuideTime ' Stellung der 2Gang Schaltung :07 oder :10
            ' Backlash is only added when a guide speed is selected. LastDec and LastRa hold the
            ' opposite of the last move on each axis, so a match with Dir means the axis reverses.
            ' With rotation the n/s buttons use RaSpiel and the e/w buttons use DecSpiel, because
            ' the axes are swapped. When exact guiding and MWebcam are both checked, the
            ' declination backlash is 0.
            If CB_GuideSpeed.Text <> String.Empty Then ' spiel werte
                If CBDrehung.Checked Then
                    If LastDec = Dir Then Spiel = My.Settings.RaSpiel
                    If LastRa = Dir Then
                        ' exacer guide für webcamera und SVBONY
                        If CbGuideExact.Checked And FormWebcam.MWebcam.Checked Then
                            Spiel = 0
                        Else
                            Spiel = My.Settings.DecSpiel
                        End If
                    End If
                Else ' keine drehung
                    If LastDec = Dir Then
                        ' exacer guide für webcamera und SVBONY
                        If CbGuideExact.Checked And FormWebcam.MWebcam.Checked Then
                            Spiel = 0
                        Else
                            Spiel = My.Settings.DecSpiel
                        End If
                    End If
                    If LastRa = Dir Then Spiel = My.Settings.RaSpiel
                End If
                ' Stores the opposite of this move. After "n", LastDec is "s", so a following "s"
                ' adds backlash and a following "n" does not.
                If Dir = "s" Then LastDec = "n"
                If Dir = "n" Then LastDec = "s"
                If Dir = "e" Then LastRa = "w"
                If Dir = "w" Then LastRa = "e"

                ' Converts backlash to milliseconds as Spiel / 15 / speed * 1000; Spiel 30 at
                ' speed 1 gives 2000 ms. CInt rounds the result.
                Dim NSpeedAbs As Single = CSng(GuideSpeedAbs(Guidespeed))
                SpielPuls = CInt(Spiel / 15 / NSpeedAbs * 1000)
            End If
            ' SpielPuls stays 0 when no guide speed is selected or the axis does not reverse.
            Pulsetime = Pulsetime + SpielPuls

            'MCU kompensation für guide8
            If My.Settings.McuKorr8x Then
                ' Applies only at guide speed x8: track index 0 or 1 uses the 7/8 and 9/8 factors,
                ' index 2 uses the "Faktor Mond" pair. Without rotation the e/w buttons are
                ' scaled, with rotation the n/s buttons. The factors key on Dir, not on the mapped
                ' direction. Example: EW unchecked and upright checked, 800 ms "w" becomes 700 ms
                ' and "e" becomes 900 ms.
                If CBDrehung.Checked = False Then
                    If Guidespeed = GuideSpeedValue.x8 And
                                    (CB_Trackspeed.SelectedIndex = 0 Or
                                     CB_Trackspeed.SelectedIndex = 1) Then
                        ' And binds tighter than Or, so this is true when exactly one of CB_EW and
                        ' CB_Aufrecht is checked.
                        If Not CB_EW.Checked And CB_Aufrecht.Checked Or
                           CB_EW.Checked And Not CB_Aufrecht.Checked Then
                            If Dir = "w" Then Pulsetime = Pulsetime * 7 / 8 ' Faktor Siderisch
                            If Dir = "e" Then Pulsetime = Pulsetime * 9 / 8
                        Else
                            If Dir = "e" Then Pulsetime = Pulsetime * 7 / 8
                            If Dir = "w" Then Pulsetime = Pulsetime * 9 / 8
                        End If
                    End If
                    ' sonnen und LUnarschnittweite
                    If Guidespeed = GuideSpeedValue.x8 And
                                    CB_Trackspeed.SelectedIndex = 2 Then
                        If Not CB_EW.Checked And CB_Aufrecht.Checked Or
                           CB_EW.Checked And Not CB_Aufrecht.Checked Then
                            If Dir = "w" Then Pulsetime = Pulsetime * 0.8704248820534594 ' Faktor Mond
                            If Dir = "e" Then Pulsetime = Pulsetime * 1.1204248820534592
                        Else
                            If Dir = "e" Then Pulsetime = Pulsetime * 0.8704248820534594
                            If Dir = "w" Then Pulsetime = Pulsetime * 1.1204248820534592
                        End If
                    End If
                Else
                    ' With rotation the n/s buttons move the RA axis. Across the four branches,
                    ' "n" is shortened when exactly one of CB_EW and CB_Aufrecht is checked, and
                    ' "s" is shortened otherwise.
                    If Not CB_EW.Checked Then
                        If Not CB_Aufrecht.Checked Then
                            If Guidespeed = GuideSpeedValue.x8 And
                                            (CB_Trackspeed.SelectedIndex = 0 Or
                                             CB_Trackspeed.SelectedIndex = 1) Then
                                If Dir = "s" Then Pulsetime = Pulsetime * 7 / 8
                                If Dir = "n" Then Pulsetime = Pulsetime * 9 / 8
                            End If
                            If Guidespeed = GuideSpeedValue.x8 And CB_Trackspeed.SelectedIndex = 2 Then
                                If Dir = "s" Then Pulsetime = Pulsetime * 0.8704248820534594 ' Faktor Mond
                                If Dir = "n" Then Pulsetime = Pulsetime * 1.1204248820534592
                            End If
                        Else
                            If Guidespeed = GuideSpeedValue.x8 And
                                            (CB_Trackspeed.SelectedIndex = 0 Or
                                             CB_Trackspeed.SelectedIndex = 1) Then
                                If Dir = "n" Then Pulsetime = Pulsetime * 7 / 8
                                If Dir = "s" Then Pulsetime = Pulsetime * 9 / 8
                            End If
                            If Guidespeed = GuideSpeedValue.x8 And
                                            CB_Trackspeed.SelectedIndex = 2 Then
                                If Dir = "n" Then Pulsetime = Pulsetime * 0.8704248820534594 ' Faktor Mond
                                If Dir = "s" Then Pulsetime = Pulsetime * 1.1204248820534592
                            End If
                        End If

                    Else
                        If Not CB_Aufrecht.Checked Then
                            If Guidespeed = GuideSpeedValue.x8 And
                                            (CB_Trackspeed.SelectedIndex = 0 Or
                                             CB_Trackspeed.SelectedIndex = 1) Then
                                If Dir = "n" Then Pulsetime = Pulsetime * 7 / 8
                                If Dir = "s" Then Pulsetime = Pulsetime * 9 / 8
                            End If
                            If Guidespeed = GuideSpeedValue.x8 And CB_Trackspeed.SelectedIndex = 2 Then
                                If Dir = "n" Then Pulsetime = Pulsetime * 0.8704248820534594 ' Faktor Mond
                                If Dir = "s" Then Pulsetime = Pulsetime * 1.1204248820534592
                            End If
                        Else
                            If Guidespeed = GuideSpeedValue.x8 And
                                            (CB_Trackspeed.SelectedIndex = 0 Or
                                             CB_Trackspeed.SelectedIndex = 1) Then
                                If Dir = "s" Then Pulsetime = Pulsetime * 7 / 8
                                If Dir = "n" Then Pulsetime = Pulsetime * 9 / 8
                            End If
                            If Guidespeed = GuideSpeedValue.x8 And CB_Trackspeed.SelectedIndex = 2 Then
                                If Dir = "s" Then Pulsetime = Pulsetime * 0.8704248820534594 ' Faktor Mond
                                If Dir = "n" Then Pulsetime = Pulsetime * 1.1204248820534592
                            End If
                        End If
                    End If
                End If
            End If

            ' Rounds to whole milliseconds; the "0000" format pads 950 to "0950", while values
            ' above 9999 print with more digits.
            Pulsetime = Int(Pulsetime + 0.5)

            LGuide = LGuide & GuidePulseVZ & Pulsetime.ToString("0000") & "#"

            ' Pulses of 12 ms or less after all corrections produce neither a status update nor a
            ' command.
            If Pulsetime > 12 Then

                ' The status label is chosen by the axis the button moves: RA for e/w without
                ' rotation, RA for n/s with rotation.
                If CBDrehung.Checked = False Then
                    If Dir = "w" Then TssRa.Text = TssRaDecText(LGuide, CInt(Pulsetime))
                    If Dir = "e" Then TssRa.Text = TssRaDecText(LGuide, CInt(Pulsetime))
                    If Dir = "n" Then TssDec.Text = TssRaDecText(LGuide, CInt(Pulsetime))
                    If Dir = "s" Then TssDec.Text = TssRaDecText(LGuide, CInt(Pulsetime))
                Else
                    If Dir = "n" Then TssRa.Text = TssRaDecText(LGuide, CInt(Pulsetime))
                    If Dir = "s" Then TssRa.Text = TssRaDecText(LGuide, CInt(Pulsetime))
                    If Dir = "e" Then TssDec.Text = TssRaDecText(LGuide, CInt(Pulsetime))
                    If Dir = "w" Then TssDec.Text = TssRaDecText(LGuide, CInt(Pulsetime))
                End If

                ' While TimerGuide runs, no new command is sent, but the status text and the
                ' marquee still update. The speed is sent before the guide command so the mount
                ' moves at the selected speed.
                If TimerGuide.Enabled = False Then
                    Guidespeed_senden()

                    Lx200_Send(LGuide)
                End If
                ' TimerGuide_Tick sets the bar back to Blocks.
                PB_Focus.Style = ProgressBarStyle.Marquee
            End If
        End If
    End Sub

    'ra dec bei pulsguide oder guide
    Private Function TssRaDecText(ByVal s As String, ByVal msec As Integer) As String
        ' Without the pulse-guide setting, every "g" is removed from the command, the first 4
        ' characters are kept, and "#" plus the milliseconds in brackets are added. With pulse
        ' guide the command is shown unchanged.
        If My.Settings.lPulseGuide = False Then
            Return Mid(s.Replace("g", ""), 1, 4) + "#" + "(" + msec.ToString + ")"
        Else
            Return s
        End If
    End Function

    ''' <summary>
    ''' Returns the speed multiple used to convert between guide width and milliseconds, from one
    ''' table for Modell 0 and another for other models. A value with no matching case leaves the
    ''' function without Return, so it yields 0.0, which the width and pulse handlers exclude with
    ''' NSpeedAbs &gt; 0.
    ''' </summary>
    Public Function GuideSpeedAbs(ByVal GSpeed As GuideSpeedValue) As Double
        If My.Settings.Modell = 0 Then
            Select Case GSpeed
                Case Mainform.GuideSpeedValue.x133
                    Return 0.333
                Case Mainform.GuideSpeedValue.x2
                    Return 1
                Case Mainform.GuideSpeedValue.x8
                    Return 7
                Case Mainform.GuideSpeedValue.x16
                    Return 15
                Case Else

            End Select
        Else
            Select Case GSpeed
                Case Mainform.GuideSpeedValue.x133
                    Return 240
                Case Mainform.GuideSpeedValue.x2
                    Return 1
                Case Mainform.GuideSpeedValue.x8
                    Return 960
                Case Mainform.GuideSpeedValue.x16
                    Return 15
            End Select
        End If
    End Function

    ''' <summary>
    ''' For models other than 0, a request for x8 is stored as x16; every other value is stored as
    ''' given.
    ''' </summary>
    Public Sub Guidespeed_einstellen(ByVal GSpeed As GuideSpeedValue)
        If My.Settings.Modell = 0 Then
            Guidespeed = GSpeed
        Else
            If GSpeed = GuideSpeedValue.x8 Then
                Guidespeed = GuideSpeedValue.x16
            Else
                Guidespeed = GSpeed
            End If
        End If
    End Sub

    ''' <summary>
    ''' Takes the speed from the combo box, translated by GuideSpeedValueFromCBIndex.
    ''' </summary>
    Private Sub Guidespeed_einstellen()
        Guidespeed = CType(GuideSpeedValueFromCBIndex(CB_GuideSpeed.SelectedIndex), GuideSpeedValue)
    End Sub

    ''' <summary>
    ''' For Modell 0 the list index equals the enum value. Other models list the speeds in another
    ''' order: 0→1, 1→3, 2→0, 3→2. Any other index, such as -1 for no selection, yields 0 there.
    ''' </summary>
    Private Function GuideSpeedValueFromCBIndex(ByVal selectedindex As Integer) As Integer
        If (My.Settings.Modell = 0) Then
            Return selectedindex
        Else
            Select Case selectedindex
                Case 0
                    Return 1
                Case 1
                    Return 3
                Case 2
                    Return 0
                Case 3
                    Return 2
            End Select
        End If
    End Function

    ''' <summary>
    ''' Sends only when the speed changed since the last send. On Modell 0, x133 and x2 each send a
    ''' guide command followed by the slow speed, x8 sends medium and x16 sends fast; other models
    ''' use the four single commands below.
    ''' </summary>
    Private Sub Guidespeed_senden()
        If LastSpeed <> Guidespeed Then
            If My.Settings.Modell = 0 Then
                If Guidespeed = GuideSpeedValue.x133 Then
                    Lx200_Send(LGuide133)
                    Lx200_Send(LSpeedSlow)
                End If
                If Guidespeed = GuideSpeedValue.x2 Then
                    Lx200_Send(LGuide2)
                    Lx200_Send(LSpeedSlow)
                End If
                If Guidespeed = GuideSpeedValue.x8 Then
                    Lx200_Send(LSpeedMedium)
                End If
                If Guidespeed = GuideSpeedValue.x16 Then
                    Lx200_Send(LSpeedFast)
                End If
            Else
                If Guidespeed = GuideSpeedValue.x133 Then Lx200_Send(LSpeedMedium)
                If Guidespeed = GuideSpeedValue.x2 Then Lx200_Send(LSpeedSlow)
                If Guidespeed = GuideSpeedValue.x8 Then Lx200_Send(LSpeedFast)
                If Guidespeed = GuideSpeedValue.x16 Then Lx200_Send(LSpeedCenterStd)
            End If
            LastSpeed = Guidespeed
        End If
    End Sub

    ''' <summary>
    ''' The width moves only in doubling or halving steps. If oldwidth is 4 and the user steps up to
    ''' 5, the value becomes 8, clamped to Maximum. Writing Value here fires this handler again, but
    ''' then Value equals oldwidth, so neither branch runs.
    ''' </summary>
    Private Sub N_GuideWidth_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles N_GuideWidth.ValueChanged
        ' direkt ersten wert direkt speichern
        If oldwidth <= 1 Then
            oldwidth = N_GuideWidth.Value
        Else
            If N_GuideWidth.Value > oldwidth Then
                N_GuideWidth.Value = Min(oldwidth * 2, N_GuideWidth.Maximum)
                oldwidth = N_GuideWidth.Value
            End If
            If N_GuideWidth.Value < oldwidth Then
                N_GuideWidth.Value = Max(oldwidth / 2, N_GuideWidth.Minimum)
                oldwidth = N_GuideWidth.Value
            End If
        End If
        N_GuidePulse_Berechnen()
        GuidePulseFocus()
    End Sub

    ''' <summary>
    ''' Skipped while N_GuidePulse_ValueChanged writes the width. GuidePulseCalc is set during the
    ''' write to N_GuidePulse so that handler does not write the width back.
    ''' </summary>
    Private Sub N_GuidePulse_Berechnen()
        If Not GuideWidthCalc Then
            GuidePulseCalc = True
            If CB_GuideSpeed.Text <> String.Empty Then

                Const GuideWidthInCam As Decimal = 1 'Camcorder_Helligkeit = max
                Dim NSpeedAbs As Single = CSng(GuideSpeedAbs(CType(GuideSpeedValueFromCBIndex(CB_GuideSpeed.SelectedIndex),
                                                               GuideSpeedValue)))
                If NSpeedAbs > 0 Then
                    ' GuideWidthInCam is 1, so pulse = width / 15 / speed * 1000. Width 30 at
                    ' speed 1 gives 2000 ms; at speed 7 it gives 285.7, rounded to 286, then
                    ' clamped to N_GuidePulse's limits.
                    Dim value As Double = CSng(N_GuideWidth.Value / (15 / GuideWidthInCam)) / NSpeedAbs * 1000
                    ' grenze noch nicht sicher eingestellt mit minumum und maximum
                    value = Min(value, CDbl(N_GuidePulse.Maximum))
                    value = Max(value, CDbl(N_GuidePulse.Minimum))
                    N_GuidePulse.Value = Int(value + 0.5)
                End If
            End If
            GuidePulseCalc = False
        End If
    End Sub

    Private Sub N_GuidePulse_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles N_GuidePulse.ValueChanged
        ' The way back from pulse to width, skipped while N_GuidePulse_Berechnen writes the pulse;
        ' GuideWidthCalc keeps the width's handler from computing the pulse again. oldwidth is set
        ' first so the width is not doubled or halved.
        If Not GuidePulseCalc Then
            GuideWidthCalc = True
            If CB_GuideSpeed.Text <> String.Empty Then
                Dim NSpeedAbs As Single = CSng(GuideSpeedAbs(CType(GuideSpeedValueFromCBIndex(CB_GuideSpeed.SelectedIndex),
                                                               GuideSpeedValue)))
                If NSpeedAbs > 0 Then
                    ' 2000 ms at speed 1 gives 2000 / 1000 * 1 * 15 = 30, clamped to the width limits.
                    oldwidth = Int(Min(Max(N_GuidePulse.Value / 1000 * NSpeedAbs * 15 + 0.5, N_GuideWidth.Minimum), N_GuideWidth.Maximum))
                    ' Writing the width fires N_GuideWidth_ValueChanged. Because the value equals
                    ' oldwidth there is no doubling, and GuideWidthCalc stops the pulse from being
                    ' recomputed; GuidePulseFocus still runs.
                    N_GuideWidth.Value = oldwidth
                End If
            End If
            GuideWidthCalc = False
        End If
    End Sub

    ''' <summary>
    ''' Stops itself, so each start gives one tick. It then resets the bar, re-enables the guide
    ''' buttons and the webcam search menus, and handles lunar tracking.
    ''' </summary>
    Private Sub TimerGuide_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TimerGuide.Tick
        TimerGuide.Stop()

        PB_Focus.Style = ProgressBarStyle.Blocks

        B_Guide_init()

        FormWebcam.MSuchen.Enabled = True
        FormWebcam.MSuchenBeenden.Enabled = True

        If CB_Trackspeed.SelectedIndex = 2 And MoontrackActive Then
            ' MoontrackFocus 2 is reset to 0 and focuses the time field; any other value focuses
            ' the guide pulse.
            If MoontrackFocus = 2 Then
                MoontrackFocus = 0
                FocusTimeFocus()
            Else
                GuidePulseFocus()
            End If
        End If
        ' Mondkorrektur runs on every tick while the lunar track is selected, whether or not
        ' MoontrackActive was set.
        If CB_Trackspeed.SelectedIndex = 2 Then Mondkorrektur()

        MoontrackActive = False

    End Sub

    'reset guidesymbole nach guidepursee
    Private Sub B_Guide_init()
        ' Re-enables the group that Lx200_move disables and resets the colours of the four
        ' direction buttons.
        GB_FokusImpuls.Enabled = True
        B_N.BackColor = Colorbutton
        B_S.BackColor = Colorbutton
        B_E.BackColor = Colorbutton
        B_W.BackColor = Colorbutton
    End Sub

    Private Sub TS_Verbinden_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TS_Verbinden.Click
        Lx200_verbinden()

    End Sub

    ''' <summary>
    ''' An open port is closed first. The port is only opened when the setting starts with "COM";
    ''' otherwise only LastSpeed is reset. Lx200Verbunden stays False until Lx200Answer sees the
    ''' first reply. Any exception is shown in a message box.
    ''' </summary>
    Private Sub Lx200_verbinden()
        If SerialPortMont.IsOpen Then SerialPortMont.Close()
        Try
            If Mid(My.Settings.PortMont, 1, 3) = "COM" Then
                SerialPortMont.PortName = My.Settings.PortMont
                LastReceived = ""
                SerialPortMont.Open()
                ' The declination query is recorded in SerialPortWritten so Lx200Answer knows how
                ' to parse the reply. When this runs from TS_Verbinden_Click on the UI thread, the
                ' queued Lx200Answer runs only after this method returns.
                Lx200_Send(LGetTelescopeDec)
                SerialPortWritten = LGetTelescopeDec
                SerialPortWrittenTime = Date.Now
                SerialPortAnswerTime = Date.Now
                Guidespeed_einstellen()
                TimerDeklination.Interval = 1000
                TimerDeklination.Start()
                lx200_init()
                TSS_Message.Text = ClLang.Text("VerbindungsversuchLx200") + " " + SerialPortMont.PortName
                Lx200Verbunden = False
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, ClLang.Text("Fehler"),
                            MessageBoxButtons.OK, MessageBoxIcon.Hand)
        End Try
        ' -1 matches no speed value, so the next Guidespeed_senden always sends one.
        LastSpeed = -1
    End Sub


    Private Sub DataReceived(ByVal sender As Object, ByVal e As System.IO.Ports.SerialDataReceivedEventArgs) _
        Handles SerialPortMont.DataReceived
        ' Lx200Answer takes no arguments and reads the port itself.
        Dim d As New myDelegate(AddressOf Lx200Answer)

        ' DataReceived fires on a worker thread; BeginInvoke queues Lx200Answer on the UI thread
        ' without waiting for it.
        Tabstrip.BeginInvoke(d, New Object() {})
    End Sub

    ''' <summary>
    ''' The first reply switches the form to connected. Each call reads everything buffered, logs it
    ''' and drops replies that start with "?". Replies to the declination query have the form
    ''' sDD?MM#, replies to the RA query HH:MM.T. Each is tried on the new chunk first, then on
    ''' LastReceived joined with the chunk, for a reply split across events.
    ''' </summary>
    Public Sub Lx200Answer()
        Dim serialread As String
        Dim readtotal As String

        If Not SerialPortMont.IsOpen Then Exit Sub

        If Not Lx200Verbunden Then
            TSS_Message.Text = ClLang.Text("Verbunden")
            BVerbinden.Image = My.Resources.connect
            Lx200Verbunden = True
        End If

        serialread = SerialPortMont.ReadExisting
        readtotal = LastReceived & serialread

        FormTecInfo.AddLineComTeleskop(serialread, False)

        'Antswort von montierung an Zeileeintrag übergeben
        If Mid(serialread, 1, 1) = "?" Then
            'störfälle ignorieren
        Else
            If SerialPortWritten = LGetTelescopeDec And
               Mid(serialread, 4, 1) = "?" And
               Mid(serialread, 7, 1) = "#" Then
                Dim s As String
                Dim dvz As Integer
                ' Parsing the first character plus "1" gives +1 or -1, so the minutes take the
                ' sign of the degrees: "-12?30#" gives -12 + -1 * 30 / 60 = -12.5.
                dvz = Sign(Double.Parse(Mid(serialread, 1, 1) & "1"))
                ' A result of exactly 0 is not stored in DeklinationGrad; the manual declination
                ' field is shown instead.
                Dim d As Double = Double.Parse(Mid(serialread, 1, 3)) + dvz * Double.Parse(Mid(serialread, 5, 2)) / 60
                ' sonderfall Fotoschlitten 45°
                If d = 0 Then
                    FormWebcam.NDeklination.Visible = True
                    FormWebcam.LbDeklination.Visible = True
                Else
                    FormWebcam.NDeklination.Visible = False
                    FormWebcam.LbDeklination.Visible = False
                    DeklinationGrad = d
                End If

                ' "-12?30#" is shown as "DE: -12°30'".
                s = serialread.Replace("?", "°")
                s = s.Replace("#", "'")
                FormWebcam.TssDeklination.Text = "DE: " & s
            ElseIf SerialPortWritten = LGetTelescopeDec And
                   Mid(readtotal, 4, 1) = "?" And
                   Mid(readtotal, 7, 1) = "#" Then
                Dim s As String
                Dim dvz As Integer
                dvz = Sign(Double.Parse(Mid(readtotal, 1, 1) & "1"))
                ' The joined-buffer branch stores the value even when it is 0, leaves the manual
                ' field's visibility unchanged and shows only the first 7 characters.
                DeklinationGrad = Double.Parse(Mid(readtotal, 1, 3)) + dvz * Double.Parse(Mid(readtotal, 5, 2)) / 60
                s = readtotal.Replace("?", "°")
                s = s.Replace("#", "'")
                FormWebcam.TssDeklination.Text = "DE: " & Mid(s, 1, 7)
            ElseIf SerialPortWritten = LGetTelescopeRa And
                   Mid(serialread, 3, 1) = ":" And
                   Mid(serialread, 6, 1) = "." Then
                Dim s As String
                ' Hours come from characters 1-2, and minutes with tenths from characters 4-7,
                ' parsed with the invariant culture so "." is the decimal point: "05:30.5" gives 5
                ' + 30.5 / 60 ≈ 5.508 h and is shown as "RA: 05h30.5m".
                Rektaszension = Double.Parse(Mid(serialread, 1, 2)) + _
                                Double.Parse(Mid(serialread, 4, 4), System.Globalization.CultureInfo.InvariantCulture) / 60

                s = Mid(serialread, 1, 7).Replace(":", "h")
                FormWebcam.TssRektaszension.Text = "RA: " & s & "m"
            ElseIf SerialPortWritten = LGetTelescopeRa _
                  And Mid(readtotal, 3, 1) = ":" _
                  And Mid(readtotal, 6, 1) = "." Then
                Dim s As String
                Rektaszension = Double.Parse(Mid(readtotal, 1, 2)) + _
                                Double.Parse(Mid(readtotal, 4, 4), System.Globalization.CultureInfo.InvariantCulture) / 60

                s = Mid(readtotal, 1, 7).Replace(":", "h")
                FormWebcam.TssRektaszension.Text = "RA: " & s & "m"
            Else
                ' A chunk that matches no pattern replaces LastReceived so the next chunk can
                ' complete it. After a match LastReceived is kept.
                LastReceived = serialread
            End If
        End If
        ' Updated for every reply, including ones starting with "?" that were dropped.
        SerialPortAnswerTime = Date.Now

        'kopie für zweite Webcam fenster
        If FormKamera2 IsNot Nothing Then
            ' The second camera window gets the same RA and DE text when it exists.
            FormKamera2.TssRektaszension.Text = FormWebcam.TssRektaszension.Text
            FormKamera2.TssDeklination.Text = FormWebcam.TssDeklination.Text
        End If
    End Sub

    Private Sub TS_Trennen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TS_Trennen.Click
        Lx200_Trennen()
    End Sub

    ''' <summary>
    ''' Stops PEC training, clears exact guiding, closes the port and stops the declination timer.
    ''' Clearing Lx200InitDone makes the next connect run lx200_init in full.
    ''' </summary>
    Private Sub Lx200_Trennen()
        MPecTrnStop()
        CbGuideExact.Checked = False
        SerialPortMont.Close()

        BVerbinden.Image = My.Resources.disconnect
        TSS_Message.Text = ClLang.Text("Getrennt")
        Lx200Verbunden = False

        TimerDeklination.Stop()
        Lx200InitDone = False

        Lx200_Verbindung_Feldauswahl(False)
    End Sub

    Private Sub Tabstrip_Selected(ByVal sender As Object, ByVal e As System.Windows.Forms.TabControlEventArgs) _
        Handles Tabstrip.Selected

        ' Selecting the TpAufnahme tab checks MWebcam; the webcam form's MWebcam is checked only
        ' when neither external camera entry is checked.
        If e.TabPage.Name = "TpAufnahme" Then
            MWebcam.Checked = True
            'gleiche löschung bei MWebcam
            If Not FormWebcam.MDslrExt.Checked And Not FormWebcam.MWebcamExt.Checked Then _
                FormWebcam.MWebcam.Checked = True
        End If
    End Sub

    ''' <summary>
    ''' Runs once per connection, since Lx200InitDone is cleared only by Lx200_Trennen. It sends
    ''' guide speed, tracking rate, eyepiece direction and PEC state, then LSpeed8 and LSpeed16.
    ''' </summary>
    Private Sub lx200_init()
        If Not Lx200InitDone Then
            Guidespeed_einstellen()
            Trackspeed_set(CB_Trackspeed.SelectedIndex)
            Cb_Ew_Checked()
            PecAktiv()
            Lx200_Send(LSpeed8)
            Lx200_Send(LSpeed16)
            Lx200InitDone = True
        End If
    End Sub

    ''' <summary>
    ''' Index 2 (lunar) starts ClMoonTrack and its timer; any other index stops the timer. The
    ''' tracking command is sent in every case.
    ''' </summary>
    Private Sub CB_Trackspeed_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles CB_Trackspeed.SelectedIndexChanged
        If CB_Trackspeed.SelectedIndex = 2 Then
            ClMoonTrack.Start()
            TimerMoonTrack.Start()
        Else
            TimerMoonTrack.Stop()
        End If
        Trackspeed_set(CB_Trackspeed.SelectedIndex)
        GuidePulseFocus()
    End Sub

    ''' <summary>
    ''' Sends a stop first, then the tracking command for CB_Trackspeed.SelectedIndex. Indexes
    ''' outside 0-3 send only the stop.
    ''' </summary>
    Private Sub Trackspeed_set(ByVal trackspeed_index As Integer)
        Lx200_Send(LGuideStop)
        Select Case CB_Trackspeed.SelectedIndex
            Case 0
                Lx200_Send(LTsSiderial)
            Case 1
                Lx200_Send(LTsSolar)
            Case 2
                Lx200_Send(LTsLunar)
            Case 3
                Lx200_Send(LTsNone)
        End Select
    End Sub

    ''' <summary>
    ''' A stop is sent before either Intelly command, and the guide pulse field gets focus
    ''' afterwards.
    ''' </summary>
    Private Sub CB_Intelly_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles CbIntelly.CheckedChanged
        If CbIntelly.Checked Then
            Lx200_Send(LGuideStop)
            Lx200_Send(LIntellyOn)
        Else
            Lx200_Send(LGuideStop)
            Lx200_Send(LIntellyOff)
        End If
        GuidePulseFocus()
    End Sub

    ''' <summary>
    ''' Delegates to B_Iminus_Calc.
    ''' </summary>
    Private Sub B_Iminus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        B_Iminus_Calc()
    End Sub

End Class
