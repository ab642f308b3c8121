Imports System.Reflection

''' <summary>
''' The jobs of the main window, through its menus and buttons: focus point lists, printing,
''' closing, options, help, the focuser, the speed measurement and the end stop.
''' </summary>
Public Class MainformTests
    ''' <summary>
    ''' A row of a list file: six fields of 20 characters. At the speed 3000 of OpenList a
    ''' position of 1 ms is 10 units above the offset 5E10.
    ''' </summary>
    Private Shared Function Row(ByVal Ms As Integer, ByVal Okular As String, Optional ByVal Bemerkung As String = "") As String
        ' Each of the six fields is padded right to 20 characters, so a row is 120 characters long
        ' and the empty fields become blanks; for example, Ms = 500 gives the position
        ' 50000005000.0000, followed by the eyepiece, "T2", two blank fields and the remark.
        Return String.Concat({(50000000000D + Ms * 10).ToString("0000000000.0000"), Okular, "T2", "", "", Bemerkung}.Select(Function(f) f.PadRight(20)))
    End Function

    ''' <summary>Writes a list with the speed 3000 and the hub 12 and opens it through Okulare ▸
    ''' Öffnen. Call inside Ui.Run.</summary>
    Private Shared Function OpenList(ByVal Form As Fokuspokus.Mainform, ByVal ParamArray Rows() As String) As String
        Dim Name = Path.Combine(NewFolder(), "okulare.txt")
        ' The two header lines come first, so the file's line index 2 is the first row and index 3
        ' the second, as the tests that read line (3) expect.
        File.WriteAllLines(Name, {"<Speed>3000", "<Hub>12"}.Concat(Rows))
        ' Dataloss is cleared before Öffnen; the Beenden test shows that a set flag brings up the
        ' VorherSichern question.
        Form.Dataloss = False
        ' The file answer is queued before the click that opens the dialog asking for it.
        AnswerFile(Name)
        Form.ÖffnenToolStripMenuItem.PerformClick()
        Return Name
    End Function

    ''' <summary>Okulare: the row of this eyepiece, selected, then Synchronisieren.</summary>
    Private Shared Sub Sync(ByVal Form As Fokuspokus.Mainform, ByVal Okular As String)
        Form.Tabstrip.SelectedTab = Form.Focuspoints
        ' First throws if no row has this eyepiece in column 1; the focused row is the one
        ' Synchronisieren acts on.
        Form.LV_Fokuspunkte.Items.Cast(Of ListViewItem).First(Function(i) i.SubItems(1).Text = Okular).Focused = True
        Form.B_SyncFocus.PerformClick()
    End Sub

    ''' <summary>Steuerbox: a pulse of 2048 ms through the quick menu, long enough for TimerFocus
    ''' to end the move, then "&lt;" or "&gt;".</summary>
    Private Shared Sub StartMove(ByVal Form As Fokuspokus.Mainform, ByVal Button As Button)
        Form.Tabstrip.SelectedTab = Form.TP_Focus
        ' The pulse length is chosen from the quick menu before the direction button, so the move
        ' runs for 2048 ms.
        Form.CmFocusTime2048.PerformClick()
        Button.PerformClick()
    End Sub

    Private Shared Function Okulare(ByVal Form As Fokuspokus.Mainform) As String()
        ' Eyepiece and remark joined by a space, so a row without a remark reads like "Plossl 25 "
        ' with a trailing blank.
        Return Form.LV_Fokuspunkte.Items.Cast(Of ListViewItem).Select(Function(i) i.SubItems(1).Text & " " & i.SubItems(5).Text).ToArray
    End Function

    Private Shared Function Ms(ByVal Value As Integer) As String
        ' The grouping separator comes from the current culture; for example, 2548 becomes "2,548
        ' ms" where the separator is a comma.
        Return Value.ToString("###,###,##0") & " ms"
    End Function

    <Fact>
    Public Sub ListSavedUnderANewNameAndOpenedAgainKeepsItsRowsSpeedAndHub()
        Dim Form = Ui.Main()
        Dim Copy = Path.Combine(NewFolder(), "kopie.txt")
        Dim Original As String = Nothing
        Ui.Run(Sub()
                   Original = OpenList(Form, Row(0, "Plossl 25"), Row(500, "Ortho 9"), Row(4000, "Nagler 5", "eng"))
                   AnswerFile(Copy)
                   Form.SpeichernunterToolStripMenuItem.PerformClick()
                   ' Neu must leave the list empty, so the rows seen after the second Öffnen can
                   ' only come from the copy.
                   Form.NeuToolStripMenuItem.PerformClick()
                   Assert.Empty(Okulare(Form))
                   AnswerFile(Copy)
                   Form.ÖffnenToolStripMenuItem.PerformClick()
               End Sub)
        ' Speichern unter must write the copy line for line the same as the opened file, both
        ' header lines included.
        Assert.Equal(File.ReadAllLines(Original), File.ReadAllLines(Copy))
        Assert.Equal({"Plossl 25 ", "Ortho 9 ", "Nagler 5 eng"}, Okulare(Form))
        ' The speed 3000 from the file shows with a group separator in the text box, and the hub
        ' is read into the numeric box.
        Assert.Equal({"3,000", "12"}, {Form.TB_Speed.Text, Form.N_Hub.Value.ToString})
    End Sub

    <Fact>
    Public Sub DruckenShowsLandscapePagesWithTheHeaderShadedAndRestoresTheListFont()
        Dim Form = Ui.Main()
        Dim Page As Bitmap = Nothing
        Dim Font As Font = Nothing
        Ui.Run(Sub()
                   OpenList(Form, Row(0, "Plossl 25"))
                   ' The list font is saved before printing, because the test checks that printing
                   ' sets it back.
                   Font = Form.LV_Fokuspunkte.Font
                   ' No printer here, so the pages show in a plain window. Mono's preview
                   ' dialog would show only with a printer; it is closed, and the test fails.
                   WhenShown("PrintPreviewDialog", Sub(Dialog) Dialog.Close())
                   WhenShown("Form", Sub(Window)
                                         ' The picture is copied into a new Bitmap before the
                                         ' window closes, so it stays readable after the window
                                         ' and its image are gone.
                                         Page = New Bitmap(Window.Controls(0).Controls.OfType(Of PictureBox).First.Image)
                                         Window.Close()
                                     End Sub)
                   Form.DruckenToolStripMenuItem.PerformClick()
               End Sub)
        ' A landscape page is wider than it is high.
        Assert.True(Page.Width > Page.Height)
        Assert.Equal(Color.LightBlue.ToArgb, Page.GetPixel(102, 110).ToArgb)
        ' Only the size is compared, since printing may swap the list's font for a while and has
        ' to put it back.
        Assert.Equal(Font.Size, Form.LV_Fokuspunkte.Font.Size)
    End Sub

    ''' <summary>The form is kept open after its closing has run, so the other tests share it.</summary>
    <Fact>
    Public Sub BeendenAsksToSaveTheChangedListAndSavesTheSettings()
        Dim Form = Ui.Main()
        Dim Name As String = Nothing
        Ui.Run(Sub()
                   Name = OpenList(Form, Row(0, "Plossl 25"), Row(500, "Ortho 9"))
                   ' The second row's remark is changed in the list only, so the file holds it
                   ' only if the closing dialog saves.
                   Form.LV_Fokuspunkte.Items(1).SubItems(5).Text = "geändert"
                   Form.Dataloss = True
                   Form.CmFocusTime2048.PerformClick()
                   ' Cancelling FormClosing keeps the shared form alive after Beenden has run its
                   ' closing steps.
                   Dim KeepOpen As FormClosingEventHandler = Sub(s, e) e.Cancel = True
                   AddHandler Form.FormClosing, KeepOpen
                   ' Yes to parking, to saving the list, and to any other box on the way.
                   For i = 1 To 5
                       Ui.Answers.Enqueue(DialogResult.Yes)
                   Next
                   Form.BeendenToolStripMenuItem.PerformClick()
                   ' Unused Yes answers are dropped so that they cannot answer a box in a later
                   ' test.
                   Ui.Answers.Clear()
                   RemoveHandler Form.FormClosing, KeepOpen
               End Sub)
        Assert.Contains(Form.ClLang.Text("VorherSichern"), Ui.Messages)
        ' Line index 3 is the second row, whose last 20-character field must now hold the new
        ' remark.
        Assert.EndsWith("geändert".PadRight(20), File.ReadAllLines(Name)(3))
        Dim Saved = File.ReadAllLines(Form.ClSettings.SettingsFileName)
        ' The settings file stores each name on one line and its value on the next.
        Assert.Equal("2048", Saved(Array.IndexOf(Saved, "Focuspulse") + 1))
    End Sub

    ''' <summary>Einstellungen sichern runs first with settings that the Options dialog does not
    ''' show yet; the file must hold them.</summary>
    <Fact>
    Public Sub OptionsTakeEffectAndTheSettingsFileRoundTrips()
        Dim Form = Ui.Main()
        Dim Saved = Path.Combine(NewFolder(), "einstellungen.txt")
        Dim Lines As String() = Nothing
        Dim Current As String() = Nothing
        Ui.Run(Sub()
                   Dim Settings = Fokuspokus.My.MySettings.Default
                   ' Brennweite is set straight in the settings, without the dialog, so the file
                   ' saved next must still hold 1234.
                   Settings.Brennweite = 1234
                   Current = {"1234", Settings.Language.ToString, Settings.PortMont}
                   AnswerFile(Saved)
                   ' mSettingsSave writes to the file name queued just before.
                   Form.mSettingsSave.PerformClick()
                   Lines = File.ReadAllLines(Saved)
                   WhenShown("FormOptions", Sub(Options)
                                                Dim Dialog = CType(Options, Fokuspokus.FormOptions)
                                                ' The dialog is changed and confirmed from the
                                                ' WhenShown handler, because
                                                ' OptionenToolStripMenuItem blocks until the dialog
                                                ' closes.
                                                Dialog.N_Brennweite.Value = 1500
                                                Dialog.TbUmrechnungstip.Text = "500 ms = 0,2 Skt"
                                                Dialog.B_OK.PerformClick()
                                            End Sub)
                   Form.OptionenToolStripMenuItem.PerformClick()
                   ' The tip from the dialog shows on the main form at once after OK.
                   Assert.Equal("500 ms = 0,2 Skt", Form.UmrechnungsTip.Text)
                   ' OK saved it in the file that the next start reads.
                   Dim Next_ = File.ReadAllLines(Form.ClSettings.SettingsFileName)
                   Assert.Equal("1500", Next_(Array.IndexOf(Next_, "Brennweite") + 1))
                   AnswerFile(Saved)
                   ' Loading the file saved before the dialog brings back 1234 and the old tip,
                   ' which the asserts after Ui.Run check.
                   Form.mSettingsLoad.PerformClick()
               End Sub)
        ' Each name is looked up in the saved lines and its value read from the next line, then
        ' compared with the values taken before saving.
        Assert.Equal(Current, {"Brennweite", "Language", "PortMont"}.Select(Function(s) Lines(Array.IndexOf(Lines, s) + 1)))
        Assert.Equal(1234D, Fokuspokus.My.MySettings.Default.Brennweite)
        Assert.Equal(Lines(Array.IndexOf(Lines, "UmrechnungsTip") + 1), Form.UmrechnungsTip.Text)
    End Sub

    <Fact>
    Public Sub InfoShowsTheAboutBoxAndInhaltSaysThatTheHelpFileIsMissing()
        Dim Form = Ui.Main()
        Dim Shown As Boolean
        Ui.Run(Sub()
                   WhenShown("AboutBox", Sub(About)
                                             Shown = True
                                             About.Close()
                                         End Sub)
                   ' Info shows the about box, which the handler marks as shown and closes; Inhalt
                   ' then reports the help file as missing.
                   Form.InfoToolStripMenuItem.PerformClick()
                   Form.InhaltToolStripMenuItem.PerformClick()
               End Sub)
        Assert.True(Shown)
        Dim Missing = Path.Combine(Environment.CurrentDirectory, Form.ClLang.Text("Helpmain"))
        ' The message must begin with the HilfeNichtGefunden text and end with the full help path;
        ' backslashes become slashes so the path compares the same on either separator.
        Assert.Contains(Ui.Messages, Function(m) m.StartsWith(Form.ClLang.Text("HilfeNichtGefunden")) And m.Replace("\", "/").EndsWith(Missing))
    End Sub

    ''' <summary>Neu als replaces the row of the same eyepiece, adapter and Barlow.</summary>
    <Fact>
    Public Sub DoubleClickEditsTheRowAndNeuAlsStoresTheIndexOfTheNewSyncedRow()
        Dim Form = Ui.Main()
        Dim Shown As String = Nothing
        Dim Edited As String() = Nothing
        Ui.Run(Sub()
                   OpenList(Form, Row(0, "Plossl 25"), Row(500, "Ortho 9"), Row(4000, "Nagler 5"))
                   ' Only the focused row counts for the double click that follows.
                   Form.LV_Fokuspunkte.Items(1).Focused = True
                   WhenShown("FormFokuspunkt", Sub(Dialog)
                                                   Dim Point = CType(Dialog, Fokuspokus.FormFokuspunkt)
                                                   Shown = Point.TB_Okular.Text
                                                   Point.TB_Bemerkung.Text = "neu"
                                                   Point.B_Ok.PerformClick()
                                               End Sub)
                   ' OnDoubleClick is protected, so it is called through reflection to raise the
                   ' list's DoubleClick as a user would.
                   GetType(Control).GetMethod("OnDoubleClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Form.LV_Fokuspunkte, {EventArgs.Empty})
                   ' Taken before Synchronisieren and Neu als, so the remark from the double-click
                   ' edit can be checked on its own.
                   Edited = Okulare(Form)
                   Sync(Form, "Ortho 9")
                   Form.Tabstrip.SelectedTab = Form.TP_Focus
                   WhenShown("FormFokuspunkt", Sub(Dialog)
                                                   Dim Point = CType(Dialog, Fokuspokus.FormFokuspunkt)
                                                   ' Eyepiece "Ortho 9" and adapter "T2" match the
                                                   ' synced row; with no Barlow given, Neu als replaces
                                                   ' that row instead of adding one.
                                                   Point.TB_Okular.Text = "Ortho 9"
                                                   Point.TB_Adapter.Text = "T2"
                                                   Point.TB_Bemerkung.Text = "ersetzt"
                                                   Point.B_Ok.PerformClick()
                                               End Sub)
                   Form.B_FocusSaveAs.PerformClick()
               End Sub)
        Assert.Equal("Ortho 9", Shown)
        Assert.Equal({"Plossl 25 ", "Ortho 9 neu", "Nagler 5 "}, Edited)
        Assert.Equal({"Plossl 25 ", "Ortho 9 ersetzt", "Nagler 5 "}, Okulare(Form))
        ' SyncItem is a row index; the row it points at must carry the new remark's eyepiece and
        ' the sync colour.
        Dim Synced = Form.LV_Fokuspunkte.Items(Fokuspokus.My.MySettings.Default.SyncItem)
        Assert.Equal({"Ortho 9", Fokuspokus.My.MySettings.Default.Colorsync.ToString}, {Synced.SubItems(1).Text, Synced.BackColor.ToString})
    End Sub

    <Fact>
    Public Sub TimerFocusEndsTheMoveAndThePositionAdvancesByThePulse()
        Dim Form = Ui.Main()
        Ui.Run(Sub()
                   ' The port monitor is opened so that the commands sent to the telescope are
                   ' logged in RtComTeleskop, which is cleared before the move.
                   Form.mPortMonitor.PerformClick()
                   Fokuspokus.My.MyProject.Forms.FormTecInfo.RtComTeleskop.Clear()
                   OpenList(Form, Row(0, "Plossl 25"), Row(500, "Ortho 9"), Row(4000, "Nagler 5"))
                   Sync(Form, "Ortho 9")
                   StartMove(Form, Form.B_FocusOut)
               End Sub)
        ' After 800 ms the 2048 ms move is still running, so the progress bar stands part way, as
        ' the range 10 to 70 checks.
        Ui.Wait(800)
        Dim Progress = Ui.Run(Function() Form.PB_Focus.Value)
        ' By 3000 ms in all, TimerFocus has ended the move.
        Ui.Wait(2200)
        Dim Sent = Ui.Run(Function() Fokuspokus.My.MyProject.Forms.FormTecInfo.RtComTeleskop.Lines)
        Assert.InRange(Progress, 10, 70)
        ' The synced row stood at 500 ms and the move out added 2048, so the position reads
        ' Ms(2548).
        Assert.Equal(Ms(500 + 2048), Form.TB_Focusposition.Text)
        ' Each logged line is cut after its first blank; exactly two non-empty commands must have
        ' gone out, in this order.
        Assert.Equal({"#:F-#", "#:FQ#"}, Sent.Where(Function(l) l <> "").Select(Function(l) l.Substring(l.IndexOf(" ")).Trim))
        ' Both direction buttons are enabled again once the move has ended.
        Assert.True(Form.B_FocusIn.Enabled And Form.B_FocusOut.Enabled)
    End Sub

    <Fact>
    Public Sub SpeedMeasurementTakesTheTravelOfTheMoveAndAbbrechenEndsIt()
        Dim Form = Ui.Main()
        Dim Lang = Form.ClLang
        Ui.Run(Sub()
                   Form.Tabstrip.SelectedTab = Form.Speed
                   ' The first click sets the zero point and changes the caption to
                   ' NullstellungEingestellt.
                   Form.B_Speed.PerformClick()
                   Assert.Equal(Lang.Text("NullstellungEingestellt"), Form.B_Speed.Text)
                   Form.B_Speed.PerformClick()
                   ' The second click waits for a move, so the button stays disabled until the
                   ' move has been made.
                   Assert.False(Form.B_Speed.Enabled)
                   StartMove(Form, Form.B_FocusOut)
               End Sub)
        Ui.Wait(3000)
        Ui.Run(Sub()
                   Form.Tabstrip.SelectedTab = Form.Speed
                   ' After the 2048 ms move the measurement takes its travel as the new speed,
                   ' shown as "2,048".
                   Form.B_Speed.PerformClick()
                   Assert.Equal("2,048", Form.TB_NewSpeed.Text)
                   ' Accepting copies the new speed into TB_Speed and sets the caption back to
                   ' MessungStart, the text the French table must keep.
                   Form.B_Speed.PerformClick()
                   Assert.Equal({"2,048", Lang.Text("MessungStart")}, {Form.TB_Speed.Text, Form.B_Speed.Text})
                   Form.B_Speed.PerformClick()
                   ' A newly started measurement locks the focus point tab until it ends.
                   Assert.False(Form.Focuspoints.Enabled)
                   ' Abbrechen ends the measurement; the tab comes back and Abbrechen is disabled
                   ' again.
                   Form.B_Cancel.PerformClick()
               End Sub)
        Assert.Equal(Lang.Text("MessungStart"), Form.B_Speed.Text)
        Assert.True(Form.Focuspoints.Enabled And Not Form.B_Cancel.Enabled)
    End Sub

    <Fact>
    Public Sub EndStopToggleStaysInStepBothWays()
        Dim Form = Ui.Main()
        Ui.Run(Sub()
                   Dim Was = Form.MAnschlag.Checked
                   ' Clicking the toolbar button must flip the menu item too, and the reverse
                   ' click below must flip both back.
                   Form.TSB_Anschlag.PerformClick()
                   Assert.Equal({Not Was, Not Was}, {Form.TSB_Anschlag.Checked, Form.MAnschlag.Checked})
                   Assert.Equal(Form.TSB_Anschlag.Text, Form.MAnschlag.Text)
                   Form.MAnschlag.PerformClick()
                   Assert.Equal({Was, Was}, {Form.TSB_Anschlag.Checked, Form.MAnschlag.Checked})
                   Assert.Equal(Form.TSB_Anschlag.Text, Form.MAnschlag.Text)
               End Sub)
    End Sub

    ''' <summary>Speichern after a move: the synced row takes the new position, which sorts it
    ''' past the next row, and SyncItem follows it; Okulare ▸ Speichern then writes the file.</summary>
    <Fact>
    Public Sub SpeichernStoresThePositionInTheSyncedRowAndSyncItemFollowsIt()
        Dim Form = Ui.Main()
        Dim Name As String = Nothing
        Ui.Run(Sub()
                   Name = OpenList(Form, Row(0, "Plossl 25"), Row(500, "Ortho 9"), Row(4000, "Nagler 5"))
                   ' Synchronising on Plossl 25 at 0 ms and moving out 2048 ms puts it at 2048,
                   ' past Ortho 9 at 500 and before Nagler 5 at 4000.
                   Sync(Form, "Plossl 25")
                   StartMove(Form, Form.B_FocusOut)
               End Sub)
        Ui.Wait(3000)
        Ui.Run(Sub()
                   ' The dialog for the saved point is accepted unchanged.
                   WhenShown("FormFokuspunkt", Sub(Dialog) CType(Dialog, Fokuspokus.FormFokuspunkt).B_Ok.PerformClick())
                   Form.B_FocusSave.PerformClick()
                   Form.SpeichernToolStripMenuItem.PerformClick()
               End Sub)
        ' The list is sorted by position after Speichern, so Plossl 25 moves to index 1, and
        ' SyncItem has to follow it there.
        Assert.Equal({"Ortho 9 ", "Plossl 25 ", "Nagler 5 "}, Okulare(Form))
        Assert.Equal(1, Fokuspokus.My.MySettings.Default.SyncItem)
        ' Okulare ▸ Speichern writes the rows in the new order, so line index 3 is the moved row
        ' with its 2048 ms position.
        Assert.Equal(Row(2048, "Plossl 25"), File.ReadAllLines(Name)(3))
    End Sub

    ''' <summary>With the end stop on, a pulse past the outermost point is cut to end on it; the
    ''' cut run of exactly 1000 ms is ended by TimerFocus too.</summary>
    <Fact>
    Public Sub AMoveOutIsCutAtTheEndStopAndSyncsTheOutermostRow()
        Dim Form = Ui.Main()
        Ui.Run(Sub()
                   ' The outermost point lies at 1500; from Ortho 9 at 500 the 2048 ms pulse would
                   ' reach 2548, so the end stop cuts it to 1000 ms.
                   OpenList(Form, Row(0, "Plossl 25"), Row(500, "Ortho 9"), Row(1500, "Nagler 5"))
                   Sync(Form, "Ortho 9")
                   Form.MAnschlag.Checked = True
                   StartMove(Form, Form.B_FocusOut)
               End Sub)
        ' 2000 ms is more than the cut 1000 ms move, so TimerFocus has ended it by then.
        Ui.Wait(2000)
        Dim Message = Ui.Run(Function() Form.TSS_Message.Text)
        ' The end stop is switched off again before the asserts, so a failing assert cannot leave
        ' it on for the shared form.
        Ui.Run(Sub() Form.MAnschlag.Checked = False)
        Assert.Equal({Form.ClLang.Text("AnschlagErreicht"), Ms(1500)}, {Message, Form.TB_Focusposition.Text})
        ' After the cut move the outermost row, Nagler 5, becomes the synced row.
        Assert.Equal("Nagler 5", Form.LV_Fokuspunkte.Items(Fokuspokus.My.MySettings.Default.SyncItem).SubItems(1).Text)
    End Sub

    ''' <summary>At 1.33x (0.333"/s) 1000 ms are 5"; the pulse computed back from 5" would be
    ''' 1002 ms, so the pulse has to stay as it was set.</summary>
    <Fact>
    Public Sub GuidePulseConvertsBackToTheWidthWithoutChangingItself()
        Dim Form = Ui.Main()
        Ui.Run(Sub()
                   Fokuspokus.My.MySettings.Default.Modell = 0
                   Form.CB_GuideSpeed.SelectedIndex = 0
                   ' The width is chosen first, then the pulse is set, which converts back into
                   ' the width without changing the pulse itself.
                   Form.CmGuideWidth128.PerformClick()
                   Form.N_GuidePulse.Value = 1000
               End Sub)
        Assert.Equal({5D, 1000D}, {Form.N_GuideWidth.Value, Form.N_GuidePulse.Value})
        ' At 2x (15"/s) 32" take 2133.3 ms, rounded once.
        Ui.Run(Sub()
                   Form.CB_GuideSpeed.SelectedIndex = Fokuspokus.Mainform.GuideSpeedValue.x2
                   Form.CmGuideWidth32.PerformClick()
               End Sub)
        Assert.Equal(2133D, Form.N_GuidePulse.Value)
    End Sub

    <Fact>
    Public Sub AFileWithoutTheSpeedLineIsRefusedAndOneWithABadHubLeavesTheListDrawn()
        Dim Form = Ui.Main()
        Dim Foreign = Path.Combine(NewFolder(), "fremd.txt")
        ' The file has no "<Speed>" line, so Öffnen refuses it with MsgKeineOkulare and the list
        ' already loaded stays.
        File.WriteAllLines(Foreign, {Row(0, "Fremd")})
        Dim Broken = Path.Combine(NewFolder(), "kaputt.txt")
        ' The hub value is not a number.
        File.WriteAllLines(Broken, {"<Speed>3000", "<Hub>zwölf"})
        Dim Colours As Integer
        Ui.Run(Sub()
                   OpenList(Form, Row(0, "Plossl 25"))
                   AnswerFile(Foreign)
                   Form.ÖffnenToolStripMenuItem.PerformClick()
                   Assert.Equal({"Plossl 25 "}, Okulare(Form))
                   AnswerFile(Broken)
                   Form.ÖffnenToolStripMenuItem.PerformClick()
                   ' The column titles are drawn again: Mono's list draws nothing while it is held by BeginUpdate.
                   Dim Header As Control = GetType(ListView).GetField("header_control", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(Form.LV_Fokuspunkte)
                   Using Bmp As New Bitmap(Header.Width, Header.Height)
                       Header.DrawToBitmap(Bmp, New Rectangle(Point.Empty, Header.Size))
                       ' Every pixel of the drawn header is read and the distinct colours counted;
                       ' three or more mean titles were drawn, not only a plain background.
                       Colours = Enumerable.Range(0, Bmp.Width * Bmp.Height).Select(Function(i) Bmp.GetPixel(i Mod Bmp.Width, i \ Bmp.Width)).Distinct.Count
                   End Using
               End Sub)
        Assert.Contains(Form.ClLang.Text("MsgKeineOkulare"), Ui.Messages)
        Assert.Contains(Form.ClLang.Text("DateiNichtVorhanden"), Ui.Messages)
        Assert.InRange(Colours, 3, Integer.MaxValue)
    End Sub
End Class
