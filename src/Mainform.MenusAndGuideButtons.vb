' Drives the main window's focuser and guiding controls. It sends motor commands either as strings
' over the serial link or as bit patterns on a parallel port, chosen by the first three letters of
' My.Settings.PortMont. The focus-speed measurement is a four-step sequence advanced by repeated
' clicks on B_Speed, with the step kept in the button's own text. Guide buttons stop any running
' guide motion, set the guide speed, then start a timed move whose length sets TimerGuide's next
' tick. Shared form fields such as CurrentFocus, FocusSpeed, Startpos, FokusKalibrieren,
' MoontrackActive and the LastMove values carry state between these handlers.
Option Infer Off
Imports System.Math
Imports System.Globalization.CultureInfo
Imports System.Threading.Thread
Imports System.IO
Imports System.IO.Ports
Imports System.Drawing.Printing
Imports System.Drawing
Imports System.Runtime.InteropServices

Partial Public Class Mainform
    Inherits System.Windows.Forms.Form

    ' serial communication 
    Private Const LFocusIn As String = "#:F+#"
    Private Const LFocusOut As String = "#:F-#"
    Private Const LFocusStop As String = "#:FQ#"
    ''' <summary>
    ''' GuideStop sends this; FocusGo picks between the in and out strings according to
    ''' My.Settings.ComDirection, and FocusStop sends the focus stop string.
    ''' </summary>
    Private Const LGuideStop As String = "#:Q#"

    ''' <summary>
    ''' B_FocusIn and B_FocusOut are left alone when synchronisation is lost, but they are all
    ''' switched on when it returns, whatever the end-stop state.
    ''' </summary>
    Private Sub TSS_Synchro_EnabledChanged(ByVal sender As Object, _
ByVal e As System.EventArgs) Handles TSS_Synchro.EnabledChanged
        If Not TSS_Synchro.Enabled Then
            B_GoFocus.Enabled = False
            B_FocusSave.Enabled = False
            B_FocusSaveAs.Enabled = False
        Else
            B_GoFocus.Enabled = True
            B_FocusIn.Enabled = True
            B_FocusOut.Enabled = True
            B_FocusSave.Enabled = True
            B_FocusSaveAs.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Despite its name this handles CheckedChanged. Swapping TSB_Anschlag.Text raises
    ''' TS_Anschlag_TextChanged, which runs Anschlag_pruefen and copies the same text onto the menu
    ''' item.
    ''' </summary>
    Private Sub MAnschlag_Click(ByVal sender As Object, _
ByVal e As System.EventArgs) Handles MAnschlag.CheckedChanged
        TSB_Anschlag.Checked = MAnschlag.Checked
        If MAnschlag.Checked Then
            TSB_Anschlag.Text = ClLang.Text("AnschlagDeaktivieren")
            TSS_Message.Text = ClLang.Text("AnschlagAktiviert")
            TSB_Anschlag.Image = My.Resources.AnschlagAn
            MAnschlag.Image = My.Resources.AnschlagAn
        Else
            TSB_Anschlag.Text = ClLang.Text("AnschlagAktivieren")
            TSS_Message.Text = ClLang.Text("AnschlagDeaktiviert")
            TSB_Anschlag.Image = My.Resources.AnschlagAus
            MAnschlag.Image = My.Resources.AnschlagAus
        End If
        TSB_Anschlag.ToolTipText = TSB_Anschlag.Text
        FocusTimeFocus()
    End Sub

    Private Sub TS_Anschlag_TextChanged(ByVal sender As Object, _
        ByVal e As System.EventArgs) Handles TSB_Anschlag.TextChanged
        Anschlag_pruefen()
    End Sub

    ''' <summary>
    ''' With the end stop on, the two focus buttons follow CurrentFocus against FpMin and FpMax,
    ''' which are read after fpminmax runs. For example, FpMin 0, FpMax 1000 and CurrentFocus 0
    ''' leave only B_FocusOut usable. With the end stop off, both buttons are enabled.
    ''' </summary>
    Private Sub Anschlag_pruefen()
        If MAnschlag.Checked Then
            fpminmax()
            If CurrentFocus > FpMin And CurrentFocus < FpMax Then
                B_FocusIn.Enabled = True
                B_FocusOut.Enabled = True
            End If
            If CurrentFocus <= FpMin Then
                B_FocusIn.Enabled = False
                B_FocusOut.Enabled = True
            End If
            If CurrentFocus >= FpMax Then
                B_FocusIn.Enabled = True
                B_FocusOut.Enabled = False
            End If
        Else
            B_FocusOut.Enabled = True
            B_FocusIn.Enabled = True
        End If
        MAnschlag.Text = TSB_Anschlag.Text
    End Sub

    ''' <summary>
    ''' Shared by the focus buttons and N_Focustime, so arrow and page keys cannot change the
    ''' numeric value. Left moves in, Right moves out, and Enter or Space stops.
    ''' </summary>
    Private Sub N_Focustime_KeyDown(ByVal sender As Object, _
        ByVal e As System.Windows.Forms.KeyEventArgs) _
    Handles B_FocusStop.KeyDown, B_Fplus.KeyDown, B_Fminus.KeyDown, N_Focustime.KeyDown

        Select Case e.KeyCode
            Case Keys.Up, Keys.PageUp
                e.Handled = True
            Case Keys.Down, Keys.PageDown
                e.Handled = True
            Case Keys.Left
                focus_in()
                e.Handled = True
            Case Keys.Right
                focus_out()
                e.Handled = True
            Case Keys.Enter, Keys.Space
                focus_stop()
                e.Handled = True
            ' Shift is not marked handled, so the control still sees it after GuidePulseFocus
            ' runs.
            Case Keys.ShiftKey
                GuidePulseFocus()
        End Select
    End Sub

    Private Sub N_Focustime_plus()
        ' Doubles the value and clamps it, e.g. 300 with Maximum 500 becomes 500.
        N_Focustime.Value = Min(N_Focustime.Value * 2, N_Focustime.Maximum)
    End Sub

    Private Sub N_Focustime_minus()
        ' Halves the value and clamps it, e.g. 300 with Minimum 10 becomes 150.
        N_Focustime.Value = Max(N_Focustime.Value / 2, N_Focustime.Minimum)
    End Sub

    ''' <summary>
    ''' Four-step measurement selected by the caption: start, zero position set, position set, copy
    ''' result. Each block compares against Temp, taken before any change, so one click advances
    ''' exactly one step even though earlier blocks rewrite B_Speed.Text.
    ''' </summary>
    Private Sub B_Speed_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles B_Speed.Click
        Dim StartText, EndInitText, PosInitText, CopyText As String
        Dim Temp As String = Nothing

        StartText = ClLang.Text("MessungStart")
        EndInitText = ClLang.Text("NullstellungEingestellt")
        PosInitText = ClLang.Text("PositionEingestellt")
        CopyText = ClLang.Text("ErgebnisUebernehmen")

        ' File, new and focus-point controls stay locked until SpeedMeasureEnd restores them.
        Tabstrip.TabPages("Focuspoints").Enabled = False
        TSB_Neu.Enabled = False
        ÖffnenToolStripButton.Enabled = False
        TSB_Anschlag.Enabled = True
        NeuToolStripMenuItem.Enabled = False
        ÖffnenToolStripMenuItem.Enabled = False

        Temp = B_Speed.Text
        If Temp = StartText Then
            B_Speed.Text = EndInitText
            TSS_Message.Text = ClLang.Text("MessungS1")
            L_Speedtext.Text = ClLang.Text("FokusradNullStellung")
            FocusTimeFocus()
            B_Cancel.Enabled = True

        End If

        If Temp = EndInitText Then
            B_Speed.Text = PosInitText
            FokusKalibrieren = True
            B_Speed.Enabled = False
            TSS_Message.Text = ClLang.Text("MessungS2")
            L_Speedtext.Text = ClLang.Text("FokusradDrehen")

            ' The one-revolution buttons are offered only for a known speed with the end stop on
            ' and synchronisation active. Each is shown only if a move of FocusSpeed stays inside
            ' the limits, e.g. CurrentFocus 400 and FocusSpeed 300 allow out up to 700 and in down
            ' to 100.
            If FocusSpeed > 0.0 AndAlso MAnschlag.Checked AndAlso TSS_Synchro.Enabled Then
                fpminmax()
                B_UmdrehungRaus.Text = TB_Speed.Text + " " + ClLang.Text("MsecRaus")
                B_UmdrehungRein.Text = TB_Speed.Text + " " + ClLang.Text("MsecRein")
                If CurrentFocus + FocusSpeed <= FpMax Then
                    B_UmdrehungRaus.Visible = True
                    B_UmdrehungRaus.Enabled = True
                End If
                If CurrentFocus - FocusSpeed >= FpMin Then
                    B_UmdrehungRein.Visible = True
                    B_UmdrehungRein.Enabled = True
                End If
            End If

            ' The position at this step is the reference that the later difference is measured
            ' from.
            Startpos = CurrentFocus
            FocusTimeFocus()
        End If

        If Temp = PosInitText Then
            B_UmdrehungRein.Visible = False
            B_UmdrehungRaus.Visible = False
            ' If the position has not changed, the step is not advanced, so the user can turn the
            ' wheel and click again.
            If CurrentFocus = Startpos Then
                MessageBox.Show(ClLang.Text("AuszugDrehenAbbrechen"), ClLang.Text("Hinweis"), MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Else
                B_Speed.Text = CopyText
                TSS_Message.Text = ClLang.Text("MessungBeendet")
                ' Only shown as a candidate here; FocusSpeed is not changed until the next click.
                TB_NewSpeed.Text = Abs(CurrentFocus - Startpos).ToString(SpeedMask)
                L_Speedtext.Text = ClLang.Text("MessungUebernehmen")
            End If
        End If

        If Temp = CopyText Then
            B_Speed.Text = StartText
            ' The distance is absolute, so turning either way gives the same speed, e.g. Startpos
            ' 1200 and CurrentFocus 900 give 300.
            FocusSpeed = Abs(CurrentFocus - Startpos)
            TB_Speed.Text = FocusSpeed.ToString(SpeedMask)
            TB_NewSpeed.Text = Nothing
            SpeedMeasureEnd()
            Dataloss = True
            ' Set after SpeedMeasureEnd, whose cancel message it replaces.
            TSS_Message.Text = ClLang.Text("GeschwindigkeitUebernommen")
            FokusKalibrieren = False
            If FocusSpeed > 0 Then B_FocusSaveAs.Enabled = True
        End If

    End Sub

    Private Sub N_Hub_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles N_Hub.ValueChanged
        Dataloss = True
    End Sub

    ''' <summary>
    ''' A running one-revolution move is stopped first, then the measurement is reset without
    ''' touching FocusSpeed.
    ''' </summary>
    Private Sub B_Cancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles B_Cancel.Click
        If FocusMove Then
            FocusMove = False
            Timerfocus_stop(2)
        End If
        TB_NewSpeed.Text = Nothing
        SpeedMeasureEnd()
        FokusKalibrieren = False
    End Sub

    ''' <summary>
    ''' Undoes the locking done when a measurement starts and hides both revolution buttons. Callers
    ''' that finish normally overwrite the message it sets.
    ''' </summary>
    Private Sub SpeedMeasureEnd()
        B_Speed.Text = ClLang.Text("MessungStart")
        TSS_Message.Text = ClLang.Text("MessungAbgebrochen")
        NeuToolStripMenuItem.Enabled = True
        ÖffnenToolStripMenuItem.Enabled = True
        TSB_Neu.Enabled = True
        ÖffnenToolStripButton.Enabled = True
        Tabstrip.TabPages("Focuspoints").Enabled = True
        L_Speedtext.Text = ClLang.Text("Bereit")
        B_Speed.Enabled = True
        B_Cancel.Enabled = False
        B_UmdrehungRaus.Visible = False
        B_UmdrehungRein.Visible = False
    End Sub

    ''' <summary>
    ''' Runs a timed inward move for one revolution at least 5000 ms long, e.g. FocusSpeed 3200
    ''' gives an interval of 5000 while 7400 stays 7400. FocusTime keeps the unclamped value, and
    ''' both focus buttons stay disabled while FocusMove is set.
    ''' </summary>
    Private Sub B_UmdrehungRein_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles B_UmdrehungRein.Click
        FocusInOut = -1
        TimerFocus.Interval = Max(FocusSpeed, 5000)
        FocusTime = FocusSpeed
        B_FocusOut.Enabled = False
        B_FocusIn.Enabled = False
        N_Focustime.Text = TimerFocus.Interval.ToString(IntegerMask) + " ms"
        Timer1_start()
        Timerfocus_start()
        TSS_Message.Text = ClLang.Text("UmdrehungRein")
        B_UmdrehungRaus.Enabled = False
        B_UmdrehungRein.Enabled = False
        B_FocusIn.Enabled = False
        B_FocusOut.Enabled = False
        FocusMove = True
        FocusTimeFocus()
    End Sub

    ''' <summary>
    ''' Outward counterpart of B_UmdrehungRein_Click with FocusInOut 1 and the same interval rule.
    ''' </summary>
    Private Sub B_UmdrehungRaus_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles B_UmdrehungRaus.Click
        FocusInOut = 1
        TimerFocus.Interval = Max(FocusSpeed, 5000)
        FocusTime = FocusSpeed
        B_FocusOut.Enabled = False
        B_FocusIn.Enabled = False
        N_Focustime.Text = TimerFocus.Interval.ToString(IntegerMask) + " ms"
        Timer1_start()
        Timerfocus_start()
        TSS_Message.Text = ClLang.Text("UmdrehungRaus")
        B_UmdrehungRaus.Enabled = False
        B_UmdrehungRein.Enabled = False
        FocusMove = True
        FocusTimeFocus()
    End Sub

    Private Sub OptionenToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles OptionenToolStripMenuItem.Click
        FormOptions.ShowDialog()
        ChangedOptions()
    End Sub

    ''' <summary>
    ''' Reapplies settings after the options dialog closes. A port name starting with COM opens the
    ''' mount link if it is closed, and any other name closes it if it is open.
    ''' </summary>
    Private Sub ChangedOptions()
        FormWebcam.PbWebcam.Invalidate()
        UmrechnungsTip.Text = My.Settings.UmrechnungsTip
        SetPortNames()
        If Mid(My.Settings.PortMont, 1, 3) = "COM" Then
            If Not SerialPortMont.IsOpen Then Lx200_verbinden()
        Else
            If SerialPortMont.IsOpen Then Lx200_Trennen()
        End If
        McuConform()
        fillCbGuideSpeed()
        fillCbTrackSpeed()
        LastSpeed = -1
    End Sub

    Private Sub InfoToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles InfoToolStripMenuItem.Click
        AboutBox.ShowDialog()
    End Sub

    ''' <summary>
    ''' Handles CheckedChanged. The note file takes the open file's name with its last four
    ''' characters replaced, e.g. "eyepieces.dat" becomes "eyepieces.rtf", so a three-letter
    ''' extension is assumed.
    ''' </summary>
    Private Sub M_Notiz_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles M_Notiz.CheckedChanged
        Dim NotizTextDatei As String
        Dim TextDateiVorhanden As Boolean = False
        TSB_Notiz.Checked = M_Notiz.Checked
        If M_Notiz.Checked Then 'Checked
            If OpenFile <> Nothing Then
                NotizTextDatei = Mid(OpenFile, 1, Len(OpenFile) - 4) + ".rtf"
                ' Opening a reader is the existence test; if it throws, a StreamWriter creates an
                ' empty file so the note process has something to open.
                Try
                    Dim TextDatei As New StreamReader(NotizTextDatei)
                    TextDateiVorhanden = True
                    TextDatei.Close()
                Catch ex As Exception
                    TextDateiVorhanden = False
                    Dim TextDatei As New StreamWriter(NotizTextDatei)
                    TextDatei.Close()
                End Try

                ' Quoted so paths with spaces reach the process as one argument.
                PC_Notiz.StartInfo.Arguments = """" + NotizTextDatei + """"
                PC_Notiz.Start()
            Else
                MessageBox.Show(ClLang.Text("OkulardatenSichern"), ClLang.Text("Hinweis"), MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End If
        Else 'Unchecked
            ' Errors are swallowed, for example HasExited throwing when no process was ever
            ' started.
            Try
                If Not PC_Notiz.HasExited Then PC_Notiz.CloseMainWindow()

            Catch ex As Exception

            End Try
        End If

    End Sub

    Private Sub Help_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles InhaltToolStripMenuItem.Click, HilfeToolStripButton.Click
        Try
            ' The file name comes from the language table, so each language can point to its own
            ' help file.
            PrHelp.StartInfo.FileName = FokuspokusDirectory + "\" + ClLang.Text("Helpmain")
            PrHelp.StartInfo.WorkingDirectory = FileIO.SpecialDirectories.Temp
            PrHelp.Start()
        Catch ex As Exception
            MessageBox.Show(ClLang.Text("HilfeNichtGefunden") + " " + PrHelp.StartInfo.FileName, ClLang.Text("Information"), MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    Private Sub Tab_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tabstrip.SelectedIndexChanged
        FocusTimeFocus()
    End Sub

    Private Sub Mainform_Move(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Move
    End Sub

    ''' <summary>
    ''' The list is switched to 16 pt Arial with grid lines only for the print preview. Its previous
    ''' font is copied first and put back afterwards, and BeginUpdate and EndUpdate hide the
    ''' temporary change on screen.
    ''' </summary>
    Private Sub DruckenToolStripButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles DruckenToolStripMenuItem.Click
        Dim PrFont As Font
        Dim ListFont As Font
        LV_Fokuspunkte.BeginUpdate()
        PrFont = New Font("Arial", 16, FontStyle.Regular)
        ListFont = New Font(LV_Fokuspunkte.Font.Name, LV_Fokuspunkte.Font.SizeInPoints, FontStyle.Regular)

        LV_Fokuspunkte.Font = PrFont
        LV_Fokuspunkte.GridLines = True

        PrintListView = New PrintListView(LV_Fokuspunkte)
        PrintListView.AutoSizeColumn = PrintListView.SizeColumn.AutoSitze
        PrintListView.HeaderColor = Color.LightBlue
        PrintListView.Landscape = True

        'Call the Preview-method to show the preview.
        PrintListView.Preview()

        LV_Fokuspunkte.Font = ListFont
        LV_Fokuspunkte.EndUpdate()
        LV_Fokuspunkte.GridLines = False

    End Sub

    ''' <summary>
    ''' On COM this sends the focus stop string. On LPT it does a read-modify-write that clears only
    ''' the two direction bits, where pin n maps to bit n-2. For example, Pinout 3 and Pinin 4 give
    ''' mask 255-2-4=249.
    ''' </summary>
    Private Sub FocusStop()
        Dim BySend As String
        Dim LevelVal As Integer
        Dim PinMask As Integer
        Dim PAdr As Integer

        If Mid(My.Settings.PortMont, 1, 3) = "COM" Then
            BySend = LFocusStop
            Lx200_Send(BySend)
        End If

        If Mid(My.Settings.PortMont, 1, 3) = "LPT" Then
            PAdr = My.Settings.PortAdrMont
            If PAdr > 0 Then
                PinMask = 255 - 2 ^ (My.Settings.Pinout - 2) - 2 ^ (My.Settings.Pinin - 2)
                LevelVal = Inp(PAdr) And PinMask
                Out(PAdr, LevelVal)
            End If
        End If

    End Sub

    ''' <summary>
    ''' StartTime and LastFocusDir are recorded before any output. On LPT the chosen direction bit
    ''' is ORed into the current port value so other pins keep their level. On COM, ComDirection
    ''' swaps which string Direction 1 sends.
    ''' </summary>
    Private Sub FocusGo(ByVal Direction As Integer)
        Dim BySend As String
        Dim LevelVal As Integer
        Dim PAdr As Integer, PortValue As Integer

        StartTime = Date.Now
        LastFocusDir = Direction

        Try
            If Mid(My.Settings.PortMont, 1, 3) = "LPT" Then
                If Direction = 1 Then
                    LevelVal = 2 ^ (My.Settings.Pinout - 2)
                Else
                    LevelVal = 2 ^ (My.Settings.Pinin - 2)
                End If

                PAdr = My.Settings.PortAdrMont
                PortValue = Inp(PAdr)
                LevelVal = LevelVal Or PortValue

                If PAdr > 0 Then Out(PAdr, LevelVal)

            End If

            If Mid(My.Settings.PortMont, 1, 3) = "COM" Then
                If My.Settings.ComDirection = False Then
                    If Direction = 1 Then
                        BySend = LFocusOut
                    Else
                        BySend = LFocusIn
                    End If
                Else
                    If Direction = 1 Then
                        BySend = LFocusIn
                    Else
                        BySend = LFocusOut
                    End If
                End If
                Lx200_Send(BySend)
            End If
        Catch AusnahmeX As Exception
            MessageBox.Show(AusnahmeX.Message, ClLang.Text("Fehler"), MessageBoxButtons.OK, MessageBoxIcon.Error)
            Close()
        End Try

    End Sub

    ''' <summary>
    ''' After stopping, a 1 ms interval makes TimerGuide tick almost at once.
    ''' </summary>
    Private Sub B_GuideStop_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles B_GuideStop.Click
        GuideStop()
        GuidePulseFocus()
        TimerGuide.Interval = 1
        TimerGuide.Start()
    End Sub

    ''' <summary>
    ''' Stops the timer and moon tracking before sending the stop string, and returns the progress
    ''' bar from marquee to blocks.
    ''' </summary>
    Public Sub GuideStop()
        TimerGuide.Stop()
        MoontrackActive = False
        Lx200_Send(LGuideStop)
        PB_Focus.Style = ProgressBarStyle.Blocks
    End Sub

    ''' <summary>
    ''' Each direction button clears the RA/Dec display, stops running motion and applies the guide
    ''' speed before the move. The earlier GuideStop clears MoontrackActive, so GuideMove records
    ''' this move.
    ''' </summary>
    Private Sub B_N_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles B_N.Click
        B_Guide_init()
        TssRa.Text = String.Empty
        TssDec.Text = String.Empty
        MoontrackActive = False
        GuideStop()
        Guidespeed_einstellen()
        GuideMove("n", N_GuidePulse.Value)
        B_N.BackColor = My.Settings.Coloractive
    End Sub

    ''' <summary>
    ''' South version of the direction-button sequence.
    ''' </summary>
    Private Sub B_S_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles B_S.Click
        B_Guide_init()
        TssRa.Text = String.Empty
        TssDec.Text = String.Empty
        MoontrackActive = False
        GuideStop()
        Guidespeed_einstellen()
        GuideMove("s", N_GuidePulse.Value)
        B_S.BackColor = My.Settings.Coloractive
    End Sub

    ''' <summary>
    ''' East version of the direction-button sequence.
    ''' </summary>
    Private Sub B_E_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles B_E.Click
        B_Guide_init()
        TssRa.Text = String.Empty
        TssDec.Text = String.Empty
        MoontrackActive = False
        GuideStop()
        Guidespeed_einstellen()
        GuideMove("e", N_GuidePulse.Value)
        B_E.BackColor = My.Settings.Coloractive
    End Sub

    ''' <summary>
    ''' West version of the direction-button sequence.
    ''' </summary>
    Private Sub B_W_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles B_W.Click
        B_Guide_init()
        TssRa.Text = String.Empty
        TssDec.Text = String.Empty
        MoontrackActive = False
        GuideStop()
        Guidespeed_einstellen()
        GuideMove("w", N_GuidePulse.Value)
        B_W.BackColor = My.Settings.Coloractive
    End Sub

    ''' <summary>
    ''' The move is stored in the LastMove fields only when not moon tracking, so calls made during
    ''' tracking do not overwrite the recorded move. A pulse of zero or less sends nothing and ends
    ''' tracking.
    ''' </summary>
    Public Sub GuideMove(ByVal Dir1 As String, ByVal GuidePulse1 As Double)
        If Not MoontrackActive Then
            'letzte Bewegung speichern
            LastMoveDir1 = Dir1
            LastMovePulse1 = GuidePulse1
            LastMoveDir2 = String.Empty
            LastMovePulse2 = 0
            LastGuideSpeed = Guidespeed
        End If

        'Zusatzbewegung
        If GuidePulse1 > 0 Then
            Lx200_move(Dir1, GuidePulse1, TimerGuide.Interval)
            ' Adds 200 ms after the move interval. Stop followed by Start restarts the countdown
            ' from now.
            TimerGuide.Interval = TimerGuide.Interval + 200
            TimerGuide.Stop()
            TimerGuide.Start()
        Else
            MoontrackActive = False
        End If
    End Sub

    ''' <summary>
    ''' Two-axis move. Interval1 and Interval2 start at 0 and are passed to Lx200_move only for an
    ''' axis with a positive pulse. The timer then waits for the longer one plus 200 ms, e.g. 800
    ''' and 350 give 1000.
    ''' </summary>
    Public Sub GuideMove(ByVal Dir1 As String, ByVal GuidePulse1 As Double, _
    ByVal Dir2 As String, ByVal GuidePulse2 As Double)
        Dim Interval1 As Integer, Interval2 As Integer

        If Not MoontrackActive Then
            'letzte Bewegung speichern
            LastMoveDir1 = Dir1
            LastMovePulse1 = GuidePulse1
            LastMoveDir2 = Dir2
            LastMovePulse2 = GuidePulse2
            LastGuideSpeed = Guidespeed
        End If

        TssDec.Text = String.Empty
        TssRa.Text = String.Empty
        If GuidePulse1 > 0 Then Lx200_move(Dir1, GuidePulse1, Interval1)
        If GuidePulse2 > 0 Then Lx200_move(Dir2, GuidePulse2, Interval2)

        ' Int(x+0.5) rounds to the nearest whole millisecond. If both intervals are 0 nothing
        ' moved, so tracking is ended.
        If Int(Max(Interval1, Interval2) + 0.5) > 0 Then
            TimerGuide.Interval = Int(Max(Interval1, Interval2) + 0.5) + 200
            TimerGuide.Stop()
            TimerGuide.Start()
        Else
            MoontrackActive = False
        End If

    End Sub

End Class
