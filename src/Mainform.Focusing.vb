' Drives a focus motor by run time and keeps a list of stored focus positions in LV_Fokuspunkte,
' where positions are milliseconds of motor travel and one row, coloured My.Settings.Colorsync and
' indexed by My.Settings.SyncItem, is the reference the current position was synchronised to.
' Moves start in focus_out, focus_in or B_GoFocus_Click. Each sets FocusInOut, FocusTime and the
' TimerFocus interval, then calls Timerfocus_start. Timerfocus_stop ends a move, either from the
' timer (full FocusTime credited) or from a stop click (measured elapsed time credited), and
' updates CurrentFocus, the buttons and the end-stop state. FpMin and FpMax from fpminmax bound
' moves when MAnschlag is checked, and PB_FocusPosition_Set shows CurrentFocus relative to the
' lowest stored row.
Option Explicit On
Imports System.Timers
Imports System.Threading
Imports System.Drawing.Imaging
Imports Microsoft.Win32

Partial Public Class Mainform
    Inherits System.Windows.Forms.Form

#Region "Focus Button Events"
    ''' <summary>
    ''' Overwrites the synced row with the current position after a FormFokuspunkt dialog in which
    ''' only position and remark stay editable; without a synced row it only shows a hint.
    ''' </summary>
    Private Sub B_FocusSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_FocusSave.Click
        '## Fokuspunkt abspeichern ##
        Dim sync As Boolean = False
        Dim itm As Integer
        Dim itmp As Integer
        Dim focp As FormFokuspunkt = New FormFokuspunkt()
        Dim dret As DialogResult
        Dim synced As ListViewItem = Nothing
        SetColor(focp)
        ClLang.UiTranslate(focp)
        Try
            ' Scans rows by index until Items(itmp) throws past the end; that exception is the
            ' loop's only exit, so the Catch block always runs and holds the real work. If several
            ' rows carry the sync colour, the last one is used.
            Do
                If LV_Fokuspunkte.Items(itmp).BackColor = My.Settings.Colorsync Then
                    sync = True
                    itm = itmp
                    TSS_Message.Text = LV_Fokuspunkte.Items(itmp).SubItems(1).Text + " " + ClLang.Text("WurdeGesichert")
                End If
                itmp += 1
            Loop
        Catch exitex As Exception
            If Not sync Then
                MessageBox.Show(ClLang.Text("BitteSync"), ClLang.Text("Information"))
            Else
                ' TB_Focusposition holds the position relative to the lowest row, as set by
                ' PB_FocusPosition_Set, and the stored old value is shown through RelPositionStr
                ' beside it.
                focp.TB_Fokuspunkt.Text = TB_Focusposition.Text
                focp.TB_FokuspunktAlt.Text = RelPositionStr(lvi2num(LV_Fokuspunkte.Items(itm).SubItems(0).Text))
                focp.TB_Okular.Text = LV_Fokuspunkte.Items(itm).SubItems(1).Text
                focp.TB_Adapter.Text = LV_Fokuspunkte.Items(itm).SubItems(2).Text
                focp.TB_Barlow.Text = LV_Fokuspunkte.Items(itm).SubItems(3).Text
                focp.TB_Position.Text = LV_Fokuspunkte.Items(itm).SubItems(4).Text
                focp.TB_Bemerkung.Text = LV_Fokuspunkte.Items(itm).SubItems(5).Text
                ' Eyepiece, adapter and barlow are the columns B_FocusSaveNew matches rows on;
                ' locking them means this dialog can only change position and remark.
                focp.TB_Fokuspunkt.ReadOnly = True
                focp.TB_Okular.ReadOnly = True
                focp.TB_Adapter.ReadOnly = True
                focp.TB_Barlow.ReadOnly = True
                focp.TB_Fokuspunkt.TabStop = False
                focp.TB_Okular.TabStop = False
                focp.TB_Adapter.TabStop = False
                focp.TB_Barlow.TabStop = False
                focp.B_DeleteItem.Visible = False
                focp.Label7.Visible = True
                focp.TB_FokuspunktAlt.Visible = True
                focp.B_Ok.Focus()
                dret = focp.ShowDialog()
                If dret = DialogResult.OK Then
                    ' The item reference is kept rather than the index, because the re-sort below
                    ' can move the row.
                    synced = LV_Fokuspunkte.Items(itm)
                    LV_Fokuspunkte.Items(itm).SubItems(5).Text = focp.TB_Bemerkung.Text
                    LV_Fokuspunkte.Items(itm).SubItems(4).Text = focp.TB_Position.Text
                    ' Column 0 gets the absolute CurrentFocus, not the relative text shown in the
                    ' dialog.
                    LV_Fokuspunkte.Items(itm).Text = num2lvi(CType(CurrentFocus.ToString, Double))
                    Dataloss = True
                End If
            End If
        End Try
        ' Switching Sorting to None and back to Ascending makes the ListView order the rows again
        ' by the new position.
        LV_Fokuspunkte.Sorting = System.Windows.Forms.SortOrder.None
        LV_Fokuspunkte.Sorting = System.Windows.Forms.SortOrder.Ascending
        LV_Fokuspunkte.Sort()
        ' The new position can move the synced row, so SyncItem follows it.
        If synced IsNot Nothing Then My.Settings.SyncItem = synced.Index
        FocusTimeFocus()
    End Sub

    ''' <summary>
    ''' Adds a row for the current position, replacing an existing row with the same eyepiece,
    ''' adapter and barlow, and makes the new row the synced one.
    ''' </summary>
    Private Sub B_FocusSaveNew(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_FocusSaveAs.Click
        Dim itm As ListViewItem
        Dim focp As FormFokuspunkt = New FormFokuspunkt()
        Dim itmp As Integer
        SetColor(focp)
        ClLang.UiTranslate(focp)
        Dim dlgresult As DialogResult
        'Focuspoktdaten von FocusedItem nehmen wenn vohanden
        Try
            ' With no focused row FocusedItem is Nothing and the first access throws; the Catch
            ' then hides the old-position field, while TB_Fokuspunkt has already been filled.
            focp.TB_Fokuspunkt.Text = TB_Focusposition.Text
            focp.TB_FokuspunktAlt.Text = RelPositionStr(lvi2num(LV_Fokuspunkte.FocusedItem.SubItems(0).Text))
            focp.TB_Okular.Text = LV_Fokuspunkte.FocusedItem.SubItems(1).Text
            focp.TB_Adapter.Text = LV_Fokuspunkte.FocusedItem.SubItems(2).Text
            focp.TB_Barlow.Text = LV_Fokuspunkte.FocusedItem.SubItems(3).Text
            focp.TB_Position.Text = LV_Fokuspunkte.FocusedItem.SubItems(4).Text
            focp.TB_Bemerkung.Text = LV_Fokuspunkte.FocusedItem.SubItems(5).Text
            focp.Label7.Visible = True
            focp.TB_FokuspunktAlt.Visible = True
        Catch ex As Exception
            focp.Label7.Visible = False
            focp.TB_FokuspunktAlt.Visible = False
        End Try

        focp.B_DeleteItem.Visible = False
        focp.B_Ok.Focus()
        dlgresult = focp.ShowDialog()
        If dlgresult = DialogResult.OK Then
            ' All sync colours are cleared first, so the new row ends up as the only synced row.
            LV_Fokuspunkte_refresh()
            Try
                ' Removes only the first row whose eyepiece, adapter and barlow all match; the
                ' loop ends on Exit Do or on the out-of-range exception when nothing matches.
                Do
                    If focp.TB_Okular.Text = LV_Fokuspunkte.Items(itmp).SubItems(1).Text AndAlso focp.TB_Adapter.Text = LV_Fokuspunkte.Items(itmp).SubItems(2).Text AndAlso focp.TB_Barlow.Text = LV_Fokuspunkte.Items(itmp).SubItems(3).Text Then
                        LV_Fokuspunkte.Items(itmp).Remove()
                        Exit Do
                    End If
                    itmp += 1
                Loop
            Catch exitex As Exception
            End Try
            itm = New ListViewItem
            ' The new row stores the absolute CurrentFocus, not the dialog text.
            itm.Text = num2lvi(CurrentFocus)
            itm.BackColor = My.Settings.Colorsync
            ' TSS_Synchro.Enabled serves as the synchronised flag; Timerfocus_stop only updates
            ' CurrentFocus while it or FokusKalibrieren is set.
            TSS_Synchro.Enabled = True
            itm.SubItems.Add(focp.TB_Okular.Text)
            itm.SubItems.Add(focp.TB_Adapter.Text)
            itm.SubItems.Add(focp.TB_Barlow.Text)
            itm.SubItems.Add(focp.TB_Position.Text)
            itm.SubItems.Add(focp.TB_Bemerkung.Text)
            LV_Fokuspunkte.Items.Add(itm)
            My.Settings.SyncItem = itm.Index
            EmptyListEnable(True)
            Dataloss = True
            TSS_Message.Text = focp.TB_Okular.Text + " " + ClLang.Text("Aufgenommen")
            FocusTimeFocus()
        Else
            TSS_Message.Text = ClLang.Text("OkularNichtAufgenommen")
        End If
        LV_Fokuspunkte.Sorting = System.Windows.Forms.SortOrder.None
        LV_Fokuspunkte.Sorting = System.Windows.Forms.SortOrder.Ascending
        focp = Nothing
    End Sub

    ''' <summary>
    ''' With enable False, saving a new point still needs FocusSpeed above zero; with True it
    ''' follows the synchronised flag.
    ''' </summary>
    Public Sub EmptyListEnable(ByVal enable As Boolean)
        B_SyncFocus.Enabled = enable
        SpeichernToolStripButton.Enabled = enable
        SpeichernToolStripMenuItem.Enabled = enable
        SpeichernunterToolStripMenuItem.Enabled = enable
        TSB_Neu.Enabled = enable
        If enable = False Then
            B_FocusSaveAs.Enabled = CBool(FocusSpeed > 0)
        Else
            B_FocusSaveAs.Enabled = TSS_Synchro.Enabled
        End If
    End Sub

    ''' <summary>
    ''' The timer ending means the whole planned run has passed, so t = 1 credits the full
    ''' FocusTime.
    ''' </summary>
    Private Sub Timerfocus_Elapsed(ByVal sender As System.Object, ByVal e As System.Timers.ElapsedEventArgs) Handles TimerFocus.Elapsed
        Timerfocus_stop(1)
    End Sub

    ''' <summary>
    ''' Ends a move: t = 1 adds FocusTime in the move direction, any other t adds the milliseconds
    ''' measured since StartTime. Motor and timer are stopped first, then the controls disabled
    ''' during the move are enabled again.
    ''' </summary>
    Private Sub Timerfocus_stop(ByVal t As Integer)
        'Focus-Timer stoppen
        If FocusMove Then
        End If
        FocusStop()
        TimerFocus.Stop()
        B_FocusOut.BackColor = Colorbutton
        B_FocusIn.BackColor = Colorbutton
        B_Speed.Enabled = True
        B_GoFocus.Enabled = True
        B_SyncFocus.Enabled = True
        B_FocusSaveAs.Enabled = True
        ' Overwriting a row needs a synced row, so B_FocusSave follows the synchronised flag.
        B_FocusSave.Enabled = TSS_Synchro.Enabled
        Gb_Guide.Enabled = True

        ' CurrentFocus changes only if a move was running and the position is synced or
        ' calibration is on. Example: CurrentFocus 1000, FocusTime 300, FocusInOut -1 and t = 1
        ' give 700. The timer may have run shorter than FocusTime because Traegheit was subtracted
        ' from it, yet the full FocusTime is credited.
        If (FocusMove Or Fokussieren) AndAlso ((TSS_Synchro.Enabled Or FokusKalibrieren) And (FocusMove Or Fokussieren)) Then
            If t = 1 Then
                CurrentFocus = CurrentFocus + FocusTime * FocusInOut
            Else
                CurrentFocus = CurrentFocus + (DateTime.Now - StartTime).TotalMilliseconds * FocusInOut
            End If
        End If

        ' Cleared before the branches so the next click on a direction button starts a move
        ' instead of stopping one.
        FocusMove = False
        ' A go-to move ends by marking the focused row, the target picked in B_GoFocus_Click, as
        ' synced; the list focus is only dropped further down, after this.
        If Fokussieren = True Then
            Fokussieren = False
            Marksync()
            TSS_Message.Text = ClLang.Text("Fokussiert")
            Anschlag_pruefen()
        Else
            If MAnschlag.Checked = False Then
                TSS_Message.Text = ClLang.Text("ZielErreicht")
                B_FocusIn.Enabled = True
                B_FocusOut.Enabled = True
            Else
                ' With end stops on, landing exactly on FpMin or FpMax disables the button toward
                ' that end, and the row at that end becomes synced only if the move went toward
                ' it. Exact equality is reached because focus_out and focus_in clamp FocusTime to
                ' the distance to the limit.
                If CurrentFocus = FpMin Or CurrentFocus = FpMax Then
                    If CurrentFocus = FpMax Then
                        B_FocusIn.Enabled = True
                        B_FocusOut.Enabled = False
                        If FocusInOut = 1 Then
                            Marksync_Anschlag(FocusInOut)
                            TSS_Message.Text = ClLang.Text("AnschlagErreicht")
                        End If
                    Else
                        B_FocusOut.Enabled = True
                        B_FocusIn.Enabled = False
                        If FocusInOut = -1 Then
                            Marksync_Anschlag(FocusInOut)
                            TSS_Message.Text = ClLang.Text("AnschlagErreicht")
                        End If
                    End If
                Else
                    TSS_Message.Text = ClLang.Text("ZielErreicht")
                    B_FocusIn.Enabled = True
                    B_FocusOut.Enabled = True
                End If
            End If
        End If
        ' The bar is refreshed with the final position; dropping the list focus afterwards throws
        ' when nothing is focused, and that is ignored.
        PB_FocusPosition_Set(CurrentFocus)
        Try
            LV_Fokuspunkte.FocusedItem.Focused = False
        Catch err As Exception
        End Try
    End Sub

    Private Sub Timerfocus_start()
        TSS_ITime.Text = String.Empty
        ' The timer is used unless webcam mode is on and the interval is under 1000 ms; then the
        ' busy loop below times the run on the calling thread and calls Timerfocus_stop(1) itself.
        If MWebcam.Checked = False Or TimerFocus.Interval >= 1000 Then
            TimerFocus.Stop()
            TimerFocus.Start()
        End If
        FocusGo(FocusInOut)
        ' The button of the running direction is coloured active, out for +1 and in for -1;
        ' Timerfocus_stop restores both colours.
        If FocusInOut = 1 Then
            B_FocusOut.BackColor = My.Settings.Coloractive
            B_FocusOut.Refresh()
        Else
            B_FocusIn.BackColor = My.Settings.Coloractive
            B_FocusIn.Refresh()
        End If
        ' Saving is blocked while moving; Timerfocus_stop enables it again.
        B_FocusSaveAs.Enabled = False
        B_FocusSave.Enabled = False
        If MWebcam.Checked And TimerFocus.Interval < 1000 Then
            Dim tt As DateTime
            Dim ts As TimeSpan
            tt = DateTime.Now
            Do
                ts = DateTime.Now - tt
            Loop While ts.TotalMilliseconds < TimerFocus.Interval
            Timerfocus_stop(1)
        End If
    End Sub
    ''' <summary>
    ''' Makes the focused row the only synced row; with no focused row the swallowed exception
    ''' leaves every row uncoloured.
    ''' </summary>
    Private Sub Marksync()
        LV_Fokuspunkte_refresh()
        Try
            LV_Fokuspunkte.FocusedItem.BackColor = My.Settings.Colorsync
            My.Settings.SyncItem = LV_Fokuspunkte.FocusedItem.Index
        Catch err As Exception
        End Try
    End Sub

    ''' <summary>
    ''' This also clears the sync marker, so callers that need a synced row must colour one again
    ''' afterwards.
    ''' </summary>
    Public Sub LV_Fokuspunkte_refresh()
        'Reset-Backcolor von allen Items der Fokuspunktliste
        Dim i As Integer
        Dim anzahl As Integer
        Try
            anzahl = LV_Fokuspunkte.Items.Count - 1
            For i = 0 To anzahl
                LV_Fokuspunkte.Items(i).BackColor = ColorLVback
            Next
        Catch err As Exception
        End Try
    End Sub
    ''' <summary>
    '''     Setzt die Backcolor von allen Items der Fokuspunktliste, nur das synchironesierte Item bleibt markiert 
    ''' </summary>
    ''' <remarks>
    ''' Nach dem Laden von Rohfokusliste oder Berechnungsfunktionen,
    ''' müssen alle Backcolor gesetzt sein bevor die Item wieder sortiert werden
    ''' </remarks>
    Public Sub LV_FokuspunkteBackcolor()
        'Reset-Backcolor von allen Items der Fokuspunktliste (ermöglicht nachträgliches suchen der maxPosition)
        Dim i As Integer
        Dim anzahl As Integer
        Try
            anzahl = LV_Fokuspunkte.Items.Count - 1
            For i = 0 To anzahl
                ' Rows already in sync colour keep it, so more than one can stay marked; the row
                ' at SyncItem is then coloured again, and an out-of-range SyncItem is ignored.
                If LV_Fokuspunkte.Items(i).BackColor <> My.Settings.Colorsync Then
                    LV_Fokuspunkte.Items(i).BackColor = ColorLVback
                End If
            Next
        Catch err As Exception
        End Try
        Try
            LV_Fokuspunkte.Items(My.Settings.SyncItem).BackColor = My.Settings.Colorsync
        Catch err As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Afterwards no row is focused, so handlers reading FocusedItem find no row until the user
    ''' picks one again.
    ''' </summary>
    Public Sub LV_Fokuspunkte_focus_reset()

        'Reset der Focus Eigenschaften nach Anstoss. (Nur für manuelle Programmierung)
        Dim i As Integer
        Dim anzahl As Integer
        Try
            anzahl = LV_Fokuspunkte.Items.Count - 1
            'reset Focus von allen Items der Fokuspunktliste
            For i = 0 To anzahl
                LV_Fokuspunkte.Items(i).Focused = False
            Next
        Catch err As Exception
        End Try
    End Sub
    ''' <summary>
    ''' After hitting an end stop, marks the row at that end as synced: inout -1 picks the lowest
    ''' row fpmini, anything else the highest row fpmaxi. fpminmax runs first because it sets both
    ''' indices.
    ''' </summary>
    Private Sub Marksync_Anschlag(ByVal inout As Integer)
        LV_Fokuspunkte_refresh()
        fpminmax()
        Try
            If inout = -1 Then
                LV_Fokuspunkte.Items(fpmini).BackColor = My.Settings.Colorsync
                My.Settings.SyncItem = fpmini
            Else
                LV_Fokuspunkte.Items(fpmaxi).BackColor = My.Settings.Colorsync
                My.Settings.SyncItem = fpmaxi
            End If
        Catch err As Exception
        End Try
    End Sub
    Private Sub B_FocusOut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_FocusOut.Click
        focus_out()

    End Sub

    ''' <summary>
    ''' Toggles an outward move: starts one when idle, otherwise stops the running move through
    ''' Timerfocus_stop(2).
    ''' </summary>
    Private Sub focus_out()
        'Focus Auszug Motor /EQ6
        Dim grenzeerreicht As Boolean
        Dim erg As String = Nothing
        grenzeerreicht = False

        If FocusMove = False Then
            'Focus Auszug starten
            FocusMove = True
            Fokussieren = False
            FocusInOut = 1
            B_FocusIn.Enabled = False
            Gb_Guide.Enabled = False
            ' The timer runs Traegheit shorter than the request, at least 1 ms, while FocusTime
            ' keeps the full request for crediting. Example: N_Focustime 500 and Traegheit 80 give
            ' an interval of 420 and FocusTime 500.
            TimerFocus.Interval = CType(Math.Max(N_Focustime.Value - CType(Traegheit, Decimal), 1D), Double)
            FocusTime = CType(N_Focustime.Value, Integer)
            ' Reversing against LastFocusDir lengthens only the timer by Fokusspiel, not
            ' FocusTime, so the extra run time is not counted as travel.
            If LastFocusDir = -FocusInOut Then
                TimerFocus.Interval = TimerFocus.Interval + My.Settings.Fokusspiel
            End If
            fpminmax()
            If MAnschlag.Checked Then
                ' A move that would pass FpMax is shortened to end on it: CurrentFocus 900, FpMax
                ' 1000 and a request of 300 give interval and FocusTime 100, and Timerfocus_stop
                ' then lands on 1000. This replaces the Traegheit and Fokusspiel adjustments.
                ' Within 1 ms of FpMax or beyond, the move is refused.
                If CurrentFocus < FpMax - 1 Then
                    If CurrentFocus + N_Focustime.Value > FpMax Then
                        If FpMax - CurrentFocus >= 1 Then
                            TimerFocus.Interval = Math.Max(FpMax - CurrentFocus, 1)
                            FocusTime = CType(TimerFocus.Interval, Integer)
                            erg = " " + ClLang.Text("BisAnschlag") 'Bis Anschlag
                        Else
                            grenzeerreicht = True
                        End If
                    End If
                Else
                    TSS_Message.Text = ClLang.Text("AnschlagErreicht")
                    TSS_ITime.Text = String.Empty
                    B_FocusIn.Enabled = True
                    Gb_Guide.Enabled = True
                    FocusMove = False
                    B_FocusOut.Enabled = False
                    Exit Sub
                End If
            End If
            Timer1_start()
            If Not grenzeerreicht Then
                TSS_Message.Text = ClLang.Text("AuszugRaus") + erg
                StatusStrip1.Refresh()
                Timerfocus_start()
            Else
                B_FocusIn.Enabled = True
            End If
        Else
            'Focus Auszug stoppen
            Timerfocus_stop(2)
        End If
        FocusTimeFocus()
    End Sub

    Private Sub B_FocusIn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_FocusIn.Click
        focus_in()
    End Sub

    ''' <summary>
    ''' Both stop buttons end the move with the measured elapsed time; Select(0, 0) leaves
    ''' N_Focustime with no text selected.
    ''' </summary>
    Private Sub B_FocusStop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_FocusStop.Click, B_GoFocusStop.Click
        focus_stop()
        N_Focustime.Select(0, 0)
    End Sub

#End Region

    Private Sub focus_stop()
        Timerfocus_stop(2)
        FocusTimeFocus()
    End Sub

    ''' <summary>
    ''' Inward counterpart of focus_out with FocusInOut -1, bounded by FpMin; here the end-stop
    ''' clamp also needs TSS_Synchro.Enabled, so an unsynced position is not limited.
    ''' </summary>
    Private Sub focus_in()
        'Einzug Motor /EQ6
        Dim grenzeerreicht As Boolean
        Dim erg As String = Nothing
        grenzeerreicht = False
        'Focus starten
        If FocusMove = False Then
            FocusMove = True
            Fokussieren = False
            B_FocusOut.Enabled = False
            Gb_Guide.Enabled = False
            FocusInOut = -1
            TimerFocus.Interval = CType(Math.Max(N_Focustime.Value - CType(Traegheit, Decimal), 1D), Double)
            FocusTime = CType(N_Focustime.Value, Integer)
            If LastFocusDir = -FocusInOut Then
                TimerFocus.Interval = TimerFocus.Interval + My.Settings.Fokusspiel
            End If
            fpminmax()
            If MAnschlag.Checked And TSS_Synchro.Enabled Then
                ' Example: CurrentFocus 150, FpMin 0 and a request of 300 give interval and
                ' FocusTime 150, landing exactly on FpMin.
                If CurrentFocus > FpMin + 1 Then
                    If CurrentFocus - N_Focustime.Value < FpMin Then
                        If CurrentFocus - FpMin >= 1 Then
                            TimerFocus.Interval = Math.Max(CurrentFocus - FpMin, 1)
                            FocusTime = CType(TimerFocus.Interval, Integer)
                            erg = " " + ClLang.Text("BisAnschlag")
                        Else
                            grenzeerreicht = True
                        End If
                    End If
                Else
                    TSS_Message.Text = ClLang.Text("AnschlagErreicht")
                    TSS_ITime.Text = String.Empty
                    B_FocusOut.Enabled = True
                    Gb_Guide.Enabled = True
                    FocusMove = False
                    B_FocusIn.Enabled = False
                    Exit Sub
                End If
            End If
            Timer1_start()
            If Not grenzeerreicht Then
                TSS_Message.Text = ClLang.Text("AuszugRein") + erg
                StatusStrip1.Refresh()
                Timerfocus_start()
            Else
                B_FocusIn.Enabled = True
            End If
        Else
            'Focus stoppen
            Timerfocus_stop(2)
        End If
        FocusTimeFocus()
    End Sub

    Private Sub B_SyncFocus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_SyncFocus.Click, CmSyncFocus.Click
        FokusSync()
    End Sub
    ''' <summary>
    ''' Declares the current mechanical position equal to the focused row: CurrentFocus takes that
    ''' row's stored value and the row becomes the synced one. Without a focused row the first
    ''' access throws and the user is asked to mark a row.
    ''' </summary>
    Private Sub FokusSync()
        Dim o As Integer = 0
        Try
            CurrentFocus = lvi2num(LV_Fokuspunkte.FocusedItem.Text)
            LV_Fokuspunkte_refresh()
            LV_Fokuspunkte.FocusedItem.BackColor = My.Settings.Colorsync
            My.Settings.SyncItem = LV_Fokuspunkte.FocusedItem.Index

            TSS_Message.Text = ClLang.Text("SynchronisiertAuf") + " " + LV_Fokuspunkte.FocusedItem.SubItems(1).Text
            ' A non-empty barlow column checks MBarlow on FormWebcam, an empty one unchecks it.
            If LV_Fokuspunkte.FocusedItem.SubItems(3).Text <> String.Empty Then
                FormWebcam.MBarlow.Checked = True
            Else
                FormWebcam.MBarlow.Checked = False
            End If
            TSS_Synchro.Enabled = True

            Anschlag_pruefen()
            PB_FocusPosition_Set(CurrentFocus)
            FocusTimeFocus()
        Catch ex As Exception
            MessageBox.Show(ClLang.Text("ZeileMarkieren"), ClLang.Text("Hinweis"), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
        Try
            LV_Fokuspunkte.FocusedItem.Focused = False
        Catch err As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Moves from CurrentFocus to the focused row's stored position in one timed run; a missing
    ''' focused row ends in the outer Catch with a hint.
    ''' </summary>
    Private Sub B_GoFocus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_GoFocus.Click, CmGoFocus.Click
        Dim fp As Double
        Dim found As Boolean
        Dim i As Integer
        Try
            fp = lvi2num(LV_Fokuspunkte.FocusedItem.SubItems(0).Text)
            found = False
            Try
                ' Finds the synced row; when none exists the out-of-range exception skips the
                ' whole move and, since found is still False, shows the FokusEinstellen hint.
                Do
                    If LV_Fokuspunkte.Items(i).BackColor = My.Settings.Colorsync Then
                        found = True
                        Exit Do
                    End If
                    i += 1
                Loop
                ' Warns when the target equals CurrentFocus and the focused row has the same
                ' eyepiece as the synced row.
                If found AndAlso (CurrentFocus = fp And LV_Fokuspunkte.FocusedItem.SubItems(1).Text = LV_Fokuspunkte.Items(i).SubItems(1).Text) Then
                    MessageBox.Show(ClLang.Text("FokusVerschieden"), ClLang.Text("Fehler"), MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If
                ' Example: CurrentFocus 1200, target 800 and Traegheit 50 give FocusInOut -1,
                ' interval 350 and FocusTime 400; the timer end credits 400, so CurrentFocus
                ' becomes exactly 800. A reversal adds Fokusspiel to the interval only.
                FocusInOut = Math.Sign(fp - CurrentFocus)
                TimerFocus.Interval = Math.Max(1, Math.Abs(fp - CurrentFocus) - Traegheit)
                FocusTime = CType(Math.Abs(fp - CurrentFocus), Integer)
                If FocusInOut = -LastFocusDir Then
                    TimerFocus.Interval = TimerFocus.Interval + My.Settings.Fokusspiel
                End If
                ' Fokussieren makes Timerfocus_stop mark the focused row as synced, so the target
                ' row must still be focused when the move ends.
                Fokussieren = True
                B_FocusOut.Enabled = False
                B_FocusIn.Enabled = False
                B_GoFocus.Enabled = False
                B_SyncFocus.Enabled = False
                FocusTimeFocus()
                N_Focustime.Text = TimerFocus.Interval.ToString(IntegerMask) & " ms"
                Timer1_start()
                Timerfocus_start()

                TSS_Message.Text = ClLang.Text("FokussierenAuf") + " " + LV_Fokuspunkte.FocusedItem.SubItems(1).Text
                If LV_Fokuspunkte.FocusedItem.SubItems(3).Text <> String.Empty Then
                    FormWebcam.MBarlow.Checked = True
                Else
                    FormWebcam.MBarlow.Checked = False
                End If

            Catch err As Exception
                ' Exceptions raised after the synced row was found are swallowed without a
                ' message.
                If Not found Then MessageBox.Show(ClLang.Text("FokusEinstellen"), ClLang.Text("Hinweis"), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End Try
        Catch ex As Exception
            MessageBox.Show(ClLang.Text("ZeileMarkieren"), ClLang.Text("Hinweis"), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub
    ''' <summary>
    ''' Shows Lfocus on PB_Focusposition and in both text boxes relative to the lowest stored
    ''' position, only if some row is synced and the rows span more than zero; otherwise the bar
    ''' resets and the texts keep their old values.
    ''' </summary>
    Private Sub PB_FocusPosition_Set(ByVal Lfocus As Double)

        Dim itmp As Integer
        Dim anzahl As Integer = LV_Fokuspunkte.Items.Count - 1
        Dim minpos As Double = 2147483647
        Dim maxpos As Double = -2147483648
        Dim p As Boolean
        p = False
        If anzahl >= 0 Then
            For itmp = 0 To anzahl
                If minpos > lvi2num(LV_Fokuspunkte.Items(itmp).Text) Then
                    minpos = lvi2num(LV_Fokuspunkte.Items(itmp).Text)
                End If
                If maxpos < lvi2num(LV_Fokuspunkte.Items(itmp).Text) Then
                    maxpos = lvi2num(LV_Fokuspunkte.Items(itmp).Text)
                End If
                If LV_Fokuspunkte.Items(itmp).BackColor = My.Settings.Colorsync Then
                    p = True
                End If
            Next itmp
        End If
        Dim pbval As Double
        If p And maxpos > minpos Then
            PB_Focusposition.Maximum = CType((maxpos - minpos), Integer)
            PB_Focusposition.Minimum = 0
            pbval = Math.Max(Lfocus - minpos, 0)
            pbval = Math.Min(pbval, maxpos - minpos)
            PB_Focusposition.Value = CType(pbval, Integer)
            ' Example: rows from 200 to 1200 and Lfocus 700 give bar maximum 1000, value 500 and
            ' 500 ms; with N_Hub 10 and FocusSpeed 1000 the millimetre value is 5. Only the bar
            ' value is clamped into 0 to span, the texts are not.
            TB_FocuspositionMM.Text = ((Lfocus - minpos) * CType(N_Hub.Value, Double) / FocusSpeed).ToString(Dec3Mask) + " mm"
            TB_Focusposition.Text = (Lfocus - minpos).ToString(IntegerMask) & " ms"
        Else
            PB_Focusposition.Maximum = 100
            PB_Focusposition.Minimum = 0
            PB_Focusposition.Value = 0
        End If

    End Sub
    ''' <summary>
    ''' Sets FpMin, FpMax and their row indices fpmini and fpmaxi, keeping the first row on ties. An
    ''' empty list gives 0 for both limits and leaves the indices unchanged; a parse exception stops
    ''' the scan with the values found so far.
    ''' </summary>
    Private Sub fpminmax()
        Dim itmp As Integer
        Dim anzahl As Integer = LV_Fokuspunkte.Items.Count - 1
        Dim p As Boolean
        FpMin = Double.MaxValue
        FpMax = Double.MinValue

        Try
            For itmp = 0 To anzahl
                If FpMin > lvi2num(LV_Fokuspunkte.Items(itmp).Text) Then
                    FpMin = lvi2num(LV_Fokuspunkte.Items(itmp).Text)
                    fpmini = itmp
                End If
                If FpMax < lvi2num(LV_Fokuspunkte.Items(itmp).Text) Then
                    FpMax = lvi2num(LV_Fokuspunkte.Items(itmp).Text)
                    fpmaxi = itmp
                End If
                p = True
            Next itmp
        Catch ex As Exception
        End Try
        If Not p Then
            FpMin = 0
            FpMax = 0
        End If
    End Sub

    ''' <summary>
    ''' Progress display runs only for moves of at least 500 ms.
    ''' </summary>
    Private Sub Timer1_start()
        If TimerFocus.Interval >= 500 Then
            TimerFocusProgress.Stop()
            TimerFocusProgress.Start()
        End If
    End Sub

    ''' <summary>
    ''' While TimerFocus runs, PB_Focus shows the percent of the interval elapsed (210 of 420 ms
    ''' gives 50, capped at 100) and the position bar shows CurrentFocus projected by elapsed time
    ''' in the move direction; once the timer stops, the bar resets and this timer stops itself.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerFocusProgress.Tick
        If TimerFocus.Enabled Then
            PB_Focus.Value = CType(Math.Min(100, (DateTime.Now - StartTime).TotalMilliseconds / TimerFocus.Interval * 100), Integer)
            PB_FocusPosition_Set(CurrentFocus + (FocusInOut * (DateTime.Now - StartTime).TotalMilliseconds))
        Else
            PB_Focus.Value = 0
            TimerFocusProgress.Stop()
        End If
    End Sub
End Class
