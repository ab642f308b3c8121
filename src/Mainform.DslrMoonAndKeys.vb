' Adds to the main form the code that switches camera and accessory outputs, runs DSLR exposure
' series, steers guiding and focusing from the keyboard, applies moon-tracking corrections and
' fills numeric fields from preset menus. SwitchOn and SwitchOff look at the output name to choose
' between the three configured serial ports and a parallel-port bit, and mirror each serial change
' in FormTecInfo. A DSLR series runs as a loop: TimerDslrSave ends an exposure and starts the
' next, TimerDslrCountDown shows the seconds left, and the text of BDslrSerieStart holds the run
' state that the other handlers test. Key handlers pass keys on to the guide and focus routines
' kept in the other parts of the form.
#Region "Imports"

Imports Fokuspokus.Tools.Serialling
Imports Fokuspokus.Tools.Filesystem
Imports Fokuspokus.Tools.Extensions
Imports Fokuspokus.Tools.Types
Imports System.Math
Imports System.Threading
Imports Microsoft.Win32


#End Region

Partial Public Class Mainform
    Inherits System.Windows.Forms.Form

#Region "Declarations"


    ''' <summary>
    ''' Command strings for the shutter and fan outputs, sent over the mount link and written as-is
    ''' to the other serial ports; each On string has a matching Off string that SwitchOff sends.
    ''' </summary>
    Private Const LShutterOn As String = "#>R"
    Private Const LShutterOff As String = "#<R"
    Private Const LFanOn As String = "#:f+#"
    Private Const LFanOff As String = "#:f-#"

#End Region

#Region "Controls"

#End Region

#Region "Tecinfo and Lpt"
    ''' <summary>
    ''' Turns one output on: cpname picks the port ("COM…" or "LPT…"), cpmode picks what to switch
    ''' on a serial port (1 shutter, 2 fan, 3 RTS, 4 DTR), and portadr/pin are used only for the
    ''' parallel port.
    ''' </summary>
    Public Sub SwitchOn(ByVal portadr As Integer, ByVal pin As Integer, _
                      ByVal cpname As String, ByVal cpmode As String)
        ' Set once a serial port has already handled the request, so that later port blocks with
        ' the same name only update the FormTecInfo display and do not open or write to the
        ' hardware a second time.
        Dim nextmsg As Boolean
        Try


            ' Only the first three characters are compared, so "COM3" and "COM12" both take this
            ' path; a name that starts with neither "COM" nor "LPT" does nothing.
            If Mid(cpname, 1, 3) = "COM" Then
                ' The mount port is used only when the name matches both the open port object and
                ' the saved setting; commands go through Lx200_Send instead of a direct Write, and
                ' this block does not open the port.
                If cpname = SerialPortMont.PortName And My.Settings.PortMont = SerialPortMont.PortName Then
                    ' cpmode is a string that is converted to a number for each Case comparison,
                    ' so "1" selects Case 1; a number outside 1–4 switches nothing on this port.
                    Select Case cpmode
                        Case 1 'Shutter on
                            Lx200_Send(LShutterOn)
                            FormTecInfo.ChangeData(FormTecInfo.SerialZweck.Teleskop, LShutterOn)

                        Case 2 'Fan on
                            Lx200_Send(LFanOn)
                            FormTecInfo.ChangeData(FormTecInfo.SerialZweck.Teleskop, LFanOn)

                        Case 3 'Rts on
                            SerialPortMont.RtsEnable = True
                            FormTecInfo.ChangeRts(FormTecInfo.SerialZweck.Teleskop, True)

                        Case 4 'Dtr on
                            SerialPortMont.DtrEnable = True
                            FormTecInfo.ChangeDtr(FormTecInfo.SerialZweck.Teleskop, True)
                    End Select
                    nextmsg = True

                End If

                ' The DSLR port is opened on demand, but only when the mount block has not already
                ' handled the same port name; FormTecInfo is updated in either case.
                If cpname = SerialPortDslr.PortName And My.Settings.DslrPort = SerialPortDslr.PortName Then

                    If SerialPortDslr.IsOpen = False Then
                        If nextmsg = False Then
                            SerialPortDslr.Open()
                        End If
                    End If
                    Select Case cpmode
                        Case 1  'Shutter on
                            If nextmsg = False Then
                                SerialPortDslr.Write(LShutterOn)
                            End If
                            FormTecInfo.ChangeData(FormTecInfo.SerialZweck.Dslr, LShutterOn)

                        Case 2 'Fan on
                            If nextmsg = False Then
                                SerialPortDslr.Write(LFanOn)
                            End If
                            FormTecInfo.ChangeData(FormTecInfo.SerialZweck.Dslr, LFanOn)


                        Case 3 'Rts on
                            If nextmsg = False Then
                                SerialPortDslr.RtsEnable = True
                            End If
                            FormTecInfo.ChangeRts(FormTecInfo.SerialZweck.Dslr, True)


                        Case 4 'Dtr on
                            If nextmsg = False Then
                                SerialPortDslr.DtrEnable = True
                            End If
                            FormTecInfo.ChangeDtr(FormTecInfo.SerialZweck.Dslr, True)
                    End Select
                    ' Marks the request as handled for the webcam port block that follows.
                    nextmsg = True

                End If

                ' Same pattern as the DSLR block, for the port stored as PortLzb, shown in
                ' FormTecInfo as the webcam line.
                If cpname = SerialPortLzb.PortName And My.Settings.PortLzb = SerialPortLzb.PortName Then

                    If SerialPortLzb.IsOpen = False Then
                        If nextmsg = False Then
                            SerialPortLzb.Open()
                        End If
                    End If
                    Select Case cpmode
                        Case 1  'Shutter on
                            If nextmsg = False Then
                                SerialPortLzb.Write(LShutterOn)
                            End If
                            FormTecInfo.ChangeData(FormTecInfo.SerialZweck.Webcam, LShutterOn)

                        Case 2 'Fan on
                            If nextmsg = False Then
                                SerialPortLzb.Write(LFanOn)
                            End If
                            FormTecInfo.ChangeData(FormTecInfo.SerialZweck.Webcam, LFanOn)


                        Case 3 'Rts on
                            If nextmsg = False Then
                                SerialPortLzb.RtsEnable = True
                            End If
                            FormTecInfo.ChangeRts(FormTecInfo.SerialZweck.Webcam, True)


                        Case 4 'Dtr on
                            If nextmsg = False Then
                                SerialPortLzb.DtrEnable = True
                            End If
                            FormTecInfo.ChangeDtr(FormTecInfo.SerialZweck.Webcam, True)
                    End Select

                End If
            End If


            ' On the parallel port, portadr is the port address and pin the bit that LptSetBit
            ' sets.
            If Mid(cpname, 1, 3) = "LPT" Then
                LptSetBit(portadr, pin)
            End If
        Catch ex As Exception
            ' Any failure (opening a busy port, a write error, a cpmode that cannot be converted
            ' to a number) is shown to the user and not passed to the caller.
            MessageBox.Show(ex.Message, ClLang.Text("Fehler"), _
                          MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try
    End Sub

    ''' <summary>
    ''' Mirror image of SwitchOn: it takes the same arguments and the same port choice, sends the
    ''' Off commands, clears RTS/DTR, and clears the parallel-port bit through LptDelBit.
    ''' </summary>
    Public Sub SwitchOff(ByVal portadr As Integer, ByVal pin As Integer, _
                            ByVal cpname As String, ByVal cpmode As String)

        ' Same role as in SwitchOn: once the mount block has handled the port name, the later
        ' blocks only update the display.
        Dim nextmsg As Boolean


        Try


            If Mid(cpname, 1, 3) = "COM" Then

                If cpname = SerialPortMont.PortName And My.Settings.PortMont = SerialPortMont.PortName Then


                    Select Case cpmode
                        Case 1 'Shutter off
                            Lx200_Send(LShutterOff)
                            FormTecInfo.ChangeData(FormTecInfo.SerialZweck.Teleskop, LShutterOff)
                        Case 2 'Fan off
                            Lx200_Send(LFanOff)
                            FormTecInfo.ChangeData(FormTecInfo.SerialZweck.Teleskop, LFanOff)
                        Case 3 'Rts off
                            SerialPortMont.RtsEnable = False
                            FormTecInfo.ChangeRts(FormTecInfo.SerialZweck.Teleskop, False)

                        Case 4 'Dtr off
                            SerialPortMont.DtrEnable = False
                            FormTecInfo.ChangeDtr(FormTecInfo.SerialZweck.Teleskop, False)
                    End Select
                    nextmsg = True

                End If

                ' Opens the DSLR port if needed, even for an off command, unless the mount block
                ' already handled this name.
                If cpname = SerialPortDslr.PortName And My.Settings.DslrPort = SerialPortDslr.PortName Then

                    If SerialPortDslr.IsOpen = False Then
                        If nextmsg = False Then
                            SerialPortDslr.Open()
                        End If
                    End If
                    Select Case cpmode

                        Case 1  'Shutter off
                            If nextmsg = False Then
                                SerialPortDslr.Write(LShutterOff)
                            End If
                            FormTecInfo.ChangeData(FormTecInfo.SerialZweck.Dslr, LShutterOff)


                        Case 2 'Fan off
                            If nextmsg = False Then
                                SerialPortDslr.Write(LFanOff)
                            End If
                            FormTecInfo.ChangeData(FormTecInfo.SerialZweck.Dslr, LFanOff)


                        Case 3 'Rts off
                            If nextmsg = False Then
                                SerialPortDslr.RtsEnable = False
                            End If
                            FormTecInfo.ChangeRts(FormTecInfo.SerialZweck.Dslr, False)


                        Case 4 'Dtr off
                            If nextmsg = False Then
                                SerialPortDslr.DtrEnable = False
                            End If
                            FormTecInfo.ChangeDtr(FormTecInfo.SerialZweck.Dslr, False)
                    End Select
                    nextmsg = True

                End If

                ' Webcam-port counterpart; no nextmsg is set afterwards because no block follows.
                If cpname = SerialPortLzb.PortName And My.Settings.PortLzb = SerialPortLzb.PortName Then

                    If SerialPortLzb.IsOpen = False Then
                        If nextmsg = False Then
                            SerialPortLzb.Open()
                        End If
                    End If
                    Select Case cpmode

                        Case 1  'Shutter off
                            If nextmsg = False Then
                                SerialPortLzb.Write(LShutterOff)
                            End If
                            FormTecInfo.ChangeData(FormTecInfo.SerialZweck.Webcam, LShutterOff)


                        Case 2 'Fan off
                            If nextmsg = False Then
                                SerialPortLzb.Write(LFanOff)
                            End If
                            FormTecInfo.ChangeData(FormTecInfo.SerialZweck.Webcam, LFanOff)


                        Case 3 'Rts off
                            If nextmsg = False Then
                                SerialPortLzb.RtsEnable = False
                            End If
                            FormTecInfo.ChangeRts(FormTecInfo.SerialZweck.Webcam, False)


                        Case 4 'Dtr off
                            If nextmsg = False Then
                                SerialPortLzb.DtrEnable = False
                            End If
                            FormTecInfo.ChangeDtr(FormTecInfo.SerialZweck.Webcam, False)
                    End Select

                End If
            End If

            ' Clears the bit that SwitchOn set for the same portadr and pin.
            If Mid(cpname, 1, 3) = "LPT" Then
                LptDelBit(portadr, pin)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, ClLang.Text("Fehler"), _
                          MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try

    End Sub

#End Region

#Region "Timer and Buttons"


    ''' <summary>
    ''' Runs when one DSLR exposure has finished. The timer stops itself first so it cannot fire
    ''' again until the next exposure starts. The series goes on while pictures remain and the
    ''' button still reads "Stopp". For example, with NDslrPic = 3 and DslrAktPic = 2, one more
    ''' exposure starts and DslrAktPic becomes 3, and the next Elapsed ends the series.
    ''' </summary>
    Private Sub TimerDslrSave_Elapsed(ByVal sender As Object, ByVal e As System.Timers.ElapsedEventArgs) Handles TimerDslrSave.Elapsed
        TimerDslrSave.Stop()
        ' The save-time field stays locked during an exposure and is unlocked here between
        ' exposures.
        NDslrSaveTime.Enabled = True
        If DslrAktPic < NDslrPic.Value And BDslrSerieStart.Text = ClLang.Text("Stopp") Then
            ' Values are recalculated before the counter advances and before the exposure timer
            ' and shutter start, so the next exposure uses the current settings.
            DslrCalculate()
            DslrAktPic += 1
            TimerDslrTime.Start()

            DslrShutterOn()

        Else
            TSS_Message.Text = ClLang.Text("DslrBeendet")
            ' Setting the text back to "Start" raises BDslrSerieStart_TextChanged, which restores
            ' the button colour and enables the recording buttons again.
            BDslrSerieStart.Text = ClLang.Text("Start")
            LLzbCountdown.Text = String.Empty
            TimerDslrCountDown.Stop()

        End If
    End Sub

    ''' <summary>
    ''' Counts down once per tick. When the count reaches 0 and pictures remain, the label shows the
    ''' full DslrPicTime of the next exposure instead of 0. For example, a count going from 1 to 0
    ''' with a 30 s exposure time shows 30. DslrPicTimeCD itself is not reset here.
    ''' </summary>
    Private Sub TimerDslrCountDown_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerDslrCountDown.Tick
        ' Hier wird die Anzeige von Restzeit und Anzahl der Bilder im Label LLzbcountdown geschrieben

        DslrPicTimeCD -= 1
        If DslrPicTimeCD = 0 And DslrAktPic < NDslrPic.Value Then
            LLzbCountdown.Text = DslrPicTime.ToString
        Else
            LLzbCountdown.Text = DslrPicTimeCD.ToString
        End If


    End Sub

    ''' <summary>
    ''' The button text is the run state of the series: "Start" means idle, any other text means
    ''' running. While running, the button is red and both webcam recording buttons are disabled so
    ''' they cannot be started during a DSLR series.
    ''' </summary>
    Private Sub BDslrSerieStart_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles BDslrSerieStart.TextChanged
        If BDslrSerieStart.Text = ClLang.Text("Start") Then
            BDslrSerieStart.BackColor = Colorbutton
            BVrecPicStart.Enabled = True
            BVRecVidStart.Enabled = True
        Else
            BDslrSerieStart.BackColor = Color.Red
            BVrecPicStart.Enabled = False
            BVRecVidStart.Enabled = False
        End If
    End Sub

    Private Sub MNeueVersion_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MNeueVersion.Click
        Dim ClUpdateCheck As New ClUpdateCheck


        ' The result of the update check decides whether the update button is shown.
        BUpdateCheck.Visible = ClUpdateCheck.UpdateCheck(True)


    End Sub
    ''' <summary>
    ''' Exposure-time edits are recalculated at once, so the values used by the series and the
    ''' countdown stay current.
    ''' </summary>
    Private Sub NDslrTime_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NDslrTime.ValueChanged
        DslrCalculate()

    End Sub
#End Region

#Region "Guide und Moon"

    ''' <summary>
    ''' Shared by the Stop button and the four direction buttons. Focus is always moved back to
    ''' Stop, so key presses keep arriving here whichever button was clicked. Each arrow key clears
    ''' the RA/Dec status, stops any motion, sets the guide speed and moves in one direction for
    ''' N_GuidePulse milliseconds, then highlights that direction's button.
    ''' </summary>
    Private Sub B_GuideStop_PreviewKeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.PreviewKeyDownEventArgs) Handles B_GuideStop.PreviewKeyDown, B_E.PreviewKeyDown, B_W.PreviewKeyDown, B_S.PreviewKeyDown, B_N.PreviewKeyDown
        B_Guide_init()
        B_GuideStop.Focus()
        ' Arrow keys are input keys here, so no arrow-key navigation moves the focus on from Stop.
        e.IsInputKey = e.KeyCode >= Keys.Left And e.KeyCode <= Keys.Down
        ' Arrows map to directions as Up = n, Down = s, Left = e, Right = w.
        Select Case e.KeyCode
            Case Keys.Up
                TssRa.Text = String.Empty
                TssDec.Text = String.Empty
                GuideStop()
                Guidespeed_einstellen()
                GuideMove("n", N_GuidePulse.Value)
                B_N.BackColor = My.Settings.Coloractive
            Case Keys.Down
                TssRa.Text = String.Empty
                TssDec.Text = String.Empty
                GuideStop()
                Guidespeed_einstellen()
                GuideMove("s", N_GuidePulse.Value)
                B_S.BackColor = My.Settings.Coloractive
            Case Keys.Left
                TssRa.Text = String.Empty
                TssDec.Text = String.Empty
                GuideStop()
                Guidespeed_einstellen()
                GuideMove("e", N_GuidePulse.Value)
                B_E.BackColor = My.Settings.Coloractive
            Case Keys.Right
                TssRa.Text = String.Empty
                TssDec.Text = String.Empty
                GuideStop()
                Guidespeed_einstellen()
                GuideMove("w", N_GuidePulse.Value)
                B_W.BackColor = My.Settings.Coloractive
            Case Keys.Enter, Keys.Space
                ' Enter or Space sends the guide-stop command, resets the buttons, and restarts
                ' TimerGuide with a 2 ms interval, so the guide timer runs again almost at once.
                Lx200_Send(LGuideStop)
                B_Guide_init()

                GuidePulseFocus()
                TimerGuide.Interval = 2
                TimerGuide.Start()
            ' The browser forward/back keys step a value up or down, and Shift runs the focus-time
            ' routine.
            Case Keys.BrowserForward
                B_Iplus_calc()
            Case Keys.BrowserBack
                B_Iminus_Calc()
            Case Keys.ShiftKey
                FocusTimeFocus()

        End Select

    End Sub
    ''' <summary>
    ''' Each tick may send one moon-tracking correction.
    ''' </summary>
    Private Sub TimerMoonTrack_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerMoonTrack.Tick
        Mondkorrektur()
    End Sub

    ''' <summary>
    ''' Acts only when the third track-speed entry (index 2) is selected, exact guiding is off and
    ''' no guide move is running through TimerGuide, so a correction never overlaps a manual or
    ''' timed guide move.
    ''' </summary>
    Private Sub Mondkorrektur()

        If CB_Trackspeed.SelectedIndex = 2 And CbGuideExact.Checked = False AndAlso TimerGuide.Enabled = False Then


            Dim ClMoonTrackMoon As New ClMoonTrack.MoonMove
            ' Computes, from the current right ascension, how far the mount should be moved in Dec
            ' and RA, as arc seconds and a direction for each axis.
            ClMoonTrackMoon = ClMoonTrack.Calc(Rektaszension)

            ' Moves only when at least one axis needs a correction; a zero arc-second value on
            ' both axes sends nothing.
            If ClMoonTrackMoon.DecArcSec <> 0 Or ClMoonTrackMoon.RaArcSec <> 0 Then
                ' The focus panel border style is saved before the move, and MoontrackActive marks
                ' the move as a moon correction.
                MoontrackFocus = PanelFocus.BorderStyle
                TssRa.Text = String.Empty
                TssDec.Text = String.Empty
                TSS_Message.Text = ClLang.Text("Mondkorrektur")
                Guidespeed_einstellen(GuideSpeedValue.x2)
                GuideStop()
                MoontrackActive = True
                ' Both axes move in one call at the x2 guide speed, with arc seconds converted to
                ' pulse times by FormWebcam.GuidePulseTime.
                GuideMove(ClMoonTrackMoon.DecDir, FormWebcam.GuidePulseTime(ClMoonTrackMoon.DecArcSec), ClMoonTrackMoon.RaDir, FormWebcam.GuidePulseTime(ClMoonTrackMoon.RaArcSec))
            End If
            ' Stopping and restarting the timer starts its interval again from this moment.
            TimerMoonTrack.Stop()
            TimerMoonTrack.Start()
        End If

    End Sub


#End Region

#Region "Übersetzung und Beenden"
    ''' <summary>
    ''' Applies the current language to the main form and to each sub-form, passing the form's
    ''' tooltip component where it has one so that tooltip texts are translated too.
    ''' </summary>
    Public Sub TranslateForms()
        ' Hier wird der Formtext zum Teil direkt übersetzt, weil es nicht anders ging

        ClLang.UiTranslate(Me, ToolTip1)
        ClLang.UiTranslate(FormFokuspunkt)
        ClLang.UiTranslate(FormOptions, FormOptions.ToolTip)
        ClLang.UiTranslate(FormPecLog, FormPecLog.ToolTip1)
        ClLang.UiTranslate(FormWebcam, FormWebcam.ToolTip1)
        ClLang.UiTranslate(FormLog)

    End Sub

    Private Sub BeendenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BeendenToolStripMenuItem.Click

        Me.Close()
    End Sub

#End Region

#Region "Steuerung"

    ''' <summary>
    ''' Key presses on the main form go to FokusKeyCode, which is public so other forms can pass
    ''' their keys in as well.
    ''' </summary>
    Private Sub Mainform_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        FokusKeyCode(e)

    End Sub

    ''' <summary>
    ''' Plain keys steer focusing only when the Fokushilfe menu item is checked and either another
    ''' tab is selected or the focus panel has the Fixed3D border. For example, on TP_Focus with a
    ''' flat panel border, plain arrows do nothing here. Ctrl combinations below work in every
    ''' state.
    ''' </summary>
    Public Sub FokusKeyCode(ByVal e As System.Windows.Forms.KeyEventArgs)

        If (Tabstrip.SelectedTab.Name <> "TP_Focus" Or PanelFocus.BorderStyle = BorderStyle.Fixed3D) And FormWebcam.MFokushilfe.Checked = True Then


            Select Case e.KeyCode
                ' PageDown raises the focus time together with Up, and PageUp lowers it together
                ' with Down; the new value in ms is shown in the status bar.
                Case Keys.Up, Keys.PageDown
                    N_Focustime_plus()
                    TSS_Message.Text = ClLang.Text("Fokus") + " " + N_Focustime.Value.ToString + " ms"
                    e.Handled = True

                Case Keys.Down, Keys.PageUp
                    N_Focustime_minus()
                    TSS_Message.Text = ClLang.Text("Fokus") + " " + N_Focustime.Value.ToString + " ms"
                    e.Handled = True
                Case Keys.Left
                    focus_in()
                    e.Handled = True
                Case Keys.Right
                    focus_out()
                    e.Handled = True
                Case Keys.Space
                    focus_stop()
                    e.Handled = True
                Case Keys.ShiftKey
                    ' Hier wird die Fokuszeit damit berechnet
                    GuidePulseFocus()
                    e.Handled = True

            End Select
        End If
        ' KeyData includes the modifiers, so Keys.Up + Keys.Control matches only Ctrl+Up; adding
        ' works here because the key code and the Control flag are separate bits.
        Select Case e.KeyData

            Case Keys.Up + Keys.Control
                N_Focustime_plus()
                TSS_Message.Text = ClLang.Text("Fokus") + " " + N_Focustime.Value.ToString + " ms"
                e.Handled = True
            Case Keys.Down + Keys.Control
                N_Focustime_minus()
                TSS_Message.Text = ClLang.Text("Fokus") + " " + N_Focustime.Value.ToString + " ms"

                e.Handled = True
            Case Keys.Left + Keys.Control
                focus_in()
                e.Handled = True

            Case Keys.Right + Keys.Control
                focus_out()
                e.Handled = True

            ' Ctrl+Enter or Ctrl+Space stops the focuser.
            Case Keys.Enter + Keys.Control, Keys.Space + Keys.Control
                focus_stop()

                e.Handled = True


        End Select

    End Sub
#End Region

#Region "Einload und end work"
    ''' <summary>
    ''' With the third start position (index 2), an odd pano index is raised by one, for example
    ''' index 3 becomes 4.
    ''' </summary>
    Private Sub CbPanoStartPos_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CbPanoStartPos.SelectedIndexChanged
        ' Panos nur in gerader Zahl möglich
        If CbPanoStartPos.SelectedIndex = 2 And CbPano.SelectedIndex Mod 2 = 1 And CbPano.SelectedIndex > 0 Then
            CbPano.SelectedIndex += 1
        End If
    End Sub



    ''' <summary>
    ''' Preset menu items carry their value as their text, which is parsed as an integer into the
    ''' field. Text that is not an integer makes Integer.Parse throw, and a value outside the
    ''' control's range is rejected by the control. Neither case is caught here.
    ''' </summary>
    Private Sub Ts2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Ts30.Click, Ts20.Click, Ts10.Click, Ts5.Click, Ts2.Click, Ts01.Click, Ts60.Click

        NLzbTime.Value = Integer.Parse(sender.text)

    End Sub

    ''' <summary>
    ''' Same text-to-value pattern for the number of pictures to record.
    ''' </summary>
    Private Sub TsVrecNrPic10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TsVrecNrPic10.Click, TsVrecNrPic1.Click, TsVrecNrPic200.Click, TsVrecNrPic1000.Click, TsVrecNrPic50.Click, TsVrecNrPic500.Click, TsVrecNrPic20.Click, TsVrecNrPic100.Click

        NVrecNrPic.Value = Integer.Parse(sender.text)
    End Sub

    ''' <summary>
    ''' Same pattern for the number of frames to record.
    ''' </summary>
    Private Sub TsVRecNrFrame100_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TsVRecNrFrame1000.Click, TsVRecNrFrame200.Click, TsVRecNrFrame4500.Click, TsVRecNrFrame2000.Click, TsVRecNrFrame500.Click, TsVRecNrFrame300.Click, TsVRecNrFrame100.Click

        NVRecNrFrame.Value = Integer.Parse(sender.text)
    End Sub
    ''' <summary>
    ''' Same pattern for the number of DSLR pictures in a series.
    ''' </summary>
    Private Sub CmDslrPic1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmDslrPic20.Click, CmDslrPic1.Click, CmDslrPic200.Click, CmDslrPic100.Click, CmDslrPic50.Click, CmDslrPic5.Click, CmDslrPic10.Click
        NDslrPic.Value = Integer.Parse(sender.text)
    End Sub

    ''' <summary>
    ''' Same pattern for the exposure time; setting NDslrTime raises its ValueChanged event, which
    ''' runs DslrCalculate.
    ''' </summary>
    Private Sub TsDslrTime5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TsDslrTime5.Click, TsDslrTime480.Click, TsDslrTime240.Click, TsDslrTime180.Click, TsDslrTime120.Click, TsDslrTime90.Click, TsDslrTime60.Click, TsDslrTime30.Click, TsDslrTime15.Click, TsDslrTime1.Click
        NDslrTime.Value = Integer.Parse(sender.text)

    End Sub


#End Region


End Class
