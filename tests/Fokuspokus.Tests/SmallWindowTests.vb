''' <summary>
''' Acts in the next dialog once it shows, as a user does: the program shows its dialogs modally,
''' so the Ui.Run that opens one waits until it is closed. Call inside Ui.Run.
''' </summary>
Friend Module Dialogs
    ''' <summary>A file dialog (DialogForm) is left three ticks first: Mono's file dialog deadlocks
    ''' when it closes while it still hands the thumbnails of its folder's pictures to its list.</summary>
    Public Sub WhenShown(ByVal Kind As String, ByVal Act As Action(Of Form))
        ' The timer ticks on the Ui thread, so it keeps polling while the modal dialog opened by
        ' the caller runs its own message loop. Every 100 ms it looks for a visible form whose
        ' type name is Kind.
        Dim Timer As New Windows.Forms.Timer With {.Interval = 100}
        Dim Ticks = 0
        AddHandler Timer.Tick, Sub()
                                   ' Matching by type name lets Kind name a dialog class such as
                                   ' the file dialog's DialogForm by its name alone.
                                   Dim Dialog = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) f.GetType.Name = Kind And f.Visible)
                                   If Dialog Is Nothing Then Return
                                   ' Ticks counts only the ticks on which the dialog is already
                                   ' shown. A file dialog is acted on at its third sighting, about
                                   ' 300 ms after it appears, and any other kind at its first.
                                   Ticks += 1
                                   If Kind = "DialogForm" And Ticks < 3 Then Return
                                   ' Disposing the timer before Act stops further ticks, so Act
                                   ' runs once even if the dialog stays open or Act opens another
                                   ' dialog.
                                   Timer.Dispose()
                                   Act(Dialog)
                               End Sub
        Timer.Start()
    End Sub

    ''' <summary>Mono's file dialog: the name typed into its name box, then Open or Save.</summary>
    Public Sub AnswerFile(ByVal Name As String)
        WhenShown("DialogForm", Sub(Dialog)
                                    ' The name goes into the dialog's active control, taken here
                                    ' as its name box, and the accept button then opens or saves
                                    ' as a click would.
                                    Dialog.ActiveControl.Text = Name
                                    CType(Dialog.AcceptButton, Button).PerformClick()
                                End Sub)
    End Sub

    ''' <summary>
    ''' Each call gives a new empty folder with a random name under the temp path, so tests do not
    ''' share log or picture files.
    ''' </summary>
    Public Function NewFolder() As String
        Dim Folder = Path.Combine(Path.GetTempPath, Path.GetRandomFileName)
        Directory.CreateDirectory(Folder)
        Return Folder
    End Function
End Module

Public Class SmallWindowTests
    ''' <summary>
    ''' The month file's name comes from the clock when the class is first used, so the rows below
    ''' go into the file that counts as this month's log.
    ''' </summary>
    Private Shared ReadOnly MonthFile As String = "Logbook_" & Date.Now.ToString("yyyy-MM") & ".txt"

    ''' <summary>Anzeige ▸ Logbuch with the data folder at Folder; Act does the user's part, then
    ''' the log book is closed.</summary>
    Private Shared Sub InLogBook(ByVal Folder As String, ByVal Act As Action(Of Fokuspokus.FormLog))
        Dim Form = Ui.Main()
        Ui.Run(Sub()
                   ' Saved holds the program's data folder and is put back once the log book has
                   ' closed, so later tests log to the usual folder.
                   Dim Saved = Form.FokuspokusDataDirectory
                   Form.FokuspokusDataDirectory = Folder
                   ' A failing assertion inside Act is caught so the log book still closes.
                   ' Otherwise the modal log book would stay open and the click below would not
                   ' return. The failure is rethrown on the Ui thread after the dialog is gone.
                   Dim Failure As Exception = Nothing
                   WhenShown("FormLog", Sub(Log)
                                            Try
                                                Act(CType(Log, Fokuspokus.FormLog))
                                            Catch ex As Exception
                                                Failure = ex
                                            End Try
                                            Log.Close()
                                        End Sub)
                   ' This click waits until the log book is closed, which happens inside the
                   ' WhenShown handler.
                   Form.MLog.PerformClick()
                   Form.FokuspokusDataDirectory = Saved
                   ' The log book's rows belong to the other folder; later tests log to the data folder.
                   Fokuspokus.My.MyProject.Forms.FormLog.DgvLog.Rows.Clear()
                   If Failure IsNot Nothing Then Throw Failure
               End Sub)
    End Sub

    Private Shared Function Rows(ByVal Log As Fokuspokus.FormLog) As String()
        ' Each row becomes its Act, Com and Fil cells joined by single spaces. An empty cell keeps
        ' its space, so the expected rows read "Start  Mond0.png" and "Start Alt ".
        Return Log.DgvLog.Rows.Cast(Of DataGridViewRow).Select(Function(r) String.Join(" ", r.Cells("Act").Value, r.Cells("Com").Value, r.Cells("Fil").Value)).ToArray
    End Function

    <Fact>
    Public Sub PictureSeriesAddsItsRowToTheMonthFileAndTheLogBookShowsItFirst()
        Dim Folder = NewFolder()
        ' The month file starts with one older entry: a Dat line followed by its prefixed Act and
        ' Com lines.
        File.WriteAllLines(Path.Combine(Folder, MonthFile), {"Dat2000-01-01 20:00:00", "ActStart", "ComAlt"})
        Dim Form = Ui.Main()
        Ui.Run(Sub()
                   Dim Saved = Form.FokuspokusDataDirectory
                   Form.FokuspokusDataDirectory = Folder
                   Form.Tabstrip.SelectedTab = Form.TpAufnahme
                   Form.TbVrecFolder.Text = Folder
                   Form.TbVrecName.Text = "Mond"
                   Form.CbVrecExt.Text = ".png"
                   Form.NVrecNrPic.Value = 1
                   Form.BVrecPicStart.PerformClick()
                   Dim Webcam = Fokuspokus.My.MyProject.Forms.FormWebcam
                   Webcam.PbWebcam.Image = New Bitmap(64, 48)
                   Webcam.CapSaveFile()
                   ' The second save is expected to add nothing more for a series of one, because
                   ' the last logged line names Mond0.png.
                   Webcam.CapSaveFile()
                   Form.FokuspokusDataDirectory = Saved
               End Sub)
        Dim Lines = File.ReadAllLines(Path.Combine(Folder, MonthFile))
        ' The old entry fills indices 0 to 2. The new entry's Act line is therefore expected at 4
        ' and its Cam line at 6, with its Fil line last in the file.
        Assert.Equal({"ActStart", "CamWebcam", "FilMond0.png"}, {Lines(4), Lines(6), Lines.Last})
        Dim Shown As String() = Nothing
        InLogBook(Folder, Sub(Log) Shown = Rows(Log))
        ' The new row is expected first and the older Alt row second, although the new entry was
        ' appended at the end of the file.
        Assert.Equal({"Start  Mond0.png", "Start Alt "}, Shown)
    End Sub

    <Fact>
    Public Sub LogBookDeletesTheSelectedRowAndRewritesTheFile()
        Dim Folder = NewFolder()
        Dim Month = Path.Combine(Folder, MonthFile)
        ' With two entries the grid is expected to show the newer Neu entry as row 0 and the older
        ' Alt entry as row 1. Deleting row 1 should therefore leave only the Neu lines.
        File.WriteAllLines(Month, {"Dat2000-01-01 20:00:00", "ActStart", "ComAlt", "Dat2000-01-02 20:00:00", "ActStart", "ComNeu"})
        InLogBook(Folder, Sub(Log)
                              Log.DgvLog.ClearSelection()
                              Log.DgvLog.Rows(1).Selected = True
                              ' Yes is queued for the confirmation box that deleting shows; Ui's
                              ' AnswerDialogs dequeues it.
                              Ui.Answers.Enqueue(DialogResult.Yes)
                              Log.TsDeleteItem.PerformClick()
                          End Sub)
        Assert.Equal({"Dat2000-01-02 20:00:00", "ActStart", "ComNeu"}, File.ReadAllLines(Month))
    End Sub

    <Fact>
    Public Sub LogBookOpensTheLogOfAnotherMonth()
        Dim Folder = NewFolder()
        File.WriteAllLines(Path.Combine(Folder, MonthFile), {"Dat2000-02-01 20:00:00", "ActStart", "ComNeu"})
        Dim Other = Path.Combine(Folder, "Logbook_2000-01.txt")
        File.WriteAllLines(Other, {"Dat2000-01-01 20:00:00", "ActStart", "ComAlt"})
        Dim Listed As String() = Nothing
        Dim Shown As String() = Nothing
        InLogBook(Folder, Sub(Log)
                              ' In a file dialog filter the second field is the pattern. Listing
                              ' the folder with it checks that the pattern matches a month file
                              ' such as Logbook_2000-01.txt.
                              Listed = Directory.GetFiles(Folder, Log.OfdLog.Filter.Split("|"c)(1))
                              ' The comment edited in this month's log is written before the other opens.
                              Log.DgvLog.CurrentCell = Log.DgvLog.Rows(0).Cells("Com")
                              Log.DgvLog.BeginEdit(True)
                              ' Typing into the editing control and then ending the edit commits
                              ' Bearbeitet to the cell, as a user's typing would.
                              Log.DgvLog.EditingControl.Text = "Bearbeitet"
                              Log.DgvLog.EndEdit()
                              ' The file dialog is answered by the timer while the TsOpen click
                              ' waits for that dialog to close.
                              AnswerFile(Other)
                              Log.TsOpen.PerformClick()
                              ' The window title is appended so the last assertion can check that
                              ' it names the opened month.
                              Shown = Rows(Log).Append(Log.Text).ToArray
                          End Sub)
        Assert.Contains(Other, Listed)
        Assert.Equal({"Dat2000-02-01 20:00:00", "ActStart", "ComBearbeitet"}, File.ReadAllLines(Path.Combine(Folder, MonthFile)))
        ' The expected title is the translated word Logbuch, a colon and a space, then the file
        ' name without its extension.
        Assert.Equal({"Start Alt ", Fokuspokus.My.MyProject.Forms.Mainform.ClLang.Text("Logbuch") & ": Logbook_2000-01"}, Shown)
    End Sub

    <Fact>
    Public Sub LogBookShowsTheRowsPositionAndFieldInThePlanetarium()
        Dim Ciel = Path.Combine(NewFolder(), "ciel.exe")
        ' Fremdprogramm.exe is copied from the folder named in LD_LIBRARY_PATH into a fresh folder
        ' as ciel.exe. The planetarium setting points at that copy until the log book has closed.
        File.Copy(Path.Combine(Environment.GetEnvironmentVariable("LD_LIBRARY_PATH"), "Fremdprogramm.exe"), Ciel)
        Dim Settings = Fokuspokus.My.MySettings.Default
        Dim Saved = Settings.ProgPlanetarium
        Settings.ProgPlanetarium = Ciel
        Dim Folder = NewFolder()
        ' The PoC position text reappears unchanged in the expected arguments. The Dat line's time
        ' reappears as -d 2000-01-01T20:00:00, with a T between date and time.
        File.WriteAllLines(Path.Combine(Folder, MonthFile), {"Dat2000-01-01 20:00:00", "ActStart", "Foc1,200 mm", "PoC-de 22.014 -ar 5.5756"})
        Dim Planetarium As Process = Nothing
        Dim Running As Boolean
        InLogBook(Folder, Sub(Log)
                              Log.DgvLog.Rows(0).Selected = True
                              Log.TsCiel.PerformClick()
                              Planetarium = Log.PrPlanetarium
                              ' HasExited is read while the log book is still open, because
                              ' closing the log book is expected to end the process.
                              Running = Not Planetarium.HasExited
                          End Sub)
        Settings.ProgPlanetarium = Saved
        Assert.True(Running)
        Assert.Equal("-w 5.000 -de 22.014 -ar 5.5756 -d 2000-01-01T20:00:00", Planetarium.StartInfo.Arguments)
        ' Closing the log book closes the planetarium.
        Assert.True(Planetarium.WaitForExit(5000))
    End Sub

    <Fact>
    Public Sub PortMonitorListsTheSentCommandWithItsTimeAndThePortLines()
        Dim Form = Ui.Main()
        Ui.Run(Sub()
                   ' The port monitor is opened first so that it records the port write and the
                   ' parking command that follow.
                   Form.mPortMonitor.PerformClick()
                   ' Writing 9 to port 378 hex sets bits 0 and 3, since 9 = 1 + 8; the grid is
                   ' expected to show these as D0 and D3.
                   Fokuspokus.Mainform.Out(&H378, &H9)
                   Form.MParken.PerformClick()
               End Sub)
        ' The wait gives the monitor 700 ms to show the write and the command before they are
        ' checked.
        Ui.Wait(700)
        Ui.Run(Sub()
                   Dim Info = Fokuspokus.My.MyProject.Forms.FormTecInfo
                   ' The last non-empty line of the command log must be a time with hundredths,
                   ' then two spaces, then #S.
                   Assert.Matches("^\d\d:\d\d:\d\d\.\d\d  #S$", Info.RtComTeleskop.Lines.Where(Function(l) l <> "").Last)
                   Assert.Equal({"COM1", "#S"}, {Info.DgvSeriell.Rows(2).Cells("SPort").Value, Info.DgvSeriell.Rows(2).Cells("Data").Value})
                   ' LPT1 (0378) of the DSLR: data bits D0 and D3 set.
                   Dim Bits = Info.DgvParallel.Rows(0).Cells.Cast(Of DataGridViewCell).Skip(2).Select(Function(c) c.Value).ToArray
                   Assert.Equal(New Object() {True, False, False, True, False, False, False, False}, Bits)
                   ' 0 ms, the bottom of the pulse range, is taken.
                   Info.NLzbPulse.Value = 0
                   ' Setting 50 again before OK means 50 is stored, not 0.
                   Info.NLzbPulse.Value = 50
                   Info.BtOk.PerformClick()
               End Sub)
    End Sub

    <Fact>
    Public Sub FocusPointDialogOkWritesTheFieldsBackAndCancelLeavesThem()
        Dim Form = Ui.Main()
        Dim Row = Ui.Run(Function()
                             ' The item text and five subitems fill the dialog's fields. The
                             ' fourth subitem, 12.5, is expected back as 12.50.
                             Dim Item = Form.LV_Fokuspunkte.Items.Add("50000001000.0000")
                             Item.SubItems.AddRange({"Ploessl 25mm", "T2", "", "12.5", "Mond"})
                             Return Item
                         End Function)
        ' The same row is edited twice, ending with OK and then with Cancel. The final remark
        ' reads OK because Cancel must leave the row as OK wrote it.
        For Each Answer In {"OK", "Cancel"}
            Ui.Run(Sub()
                       WhenShown("FormFokuspunkt", Sub(Dialog)
                                                       Dim Point = CType(Dialog, Fokuspokus.FormFokuspunkt)
                                                       Point.TB_Position.Text &= "0"
                                                       Point.TB_Bemerkung.Text = Answer
                                                       If Answer = "OK" Then Point.B_Ok.PerformClick() Else Point.Cancel.PerformClick()
                                                   End Sub)
                       ' The row is focused before CmSelect is clicked, because the dialog is
                       ' expected to open for the focused row.
                       Row.Focused = True
                       Form.CmSelect.PerformClick()
                   End Sub)
        Next
        Ui.Run(Sub()
                   ' Skip(1) drops the first subitem, which holds the item's own text.
                   Assert.Equal({"Ploessl 25mm", "T2", "", "12.50", "OK"}, Row.SubItems.Cast(Of ListViewItem.ListViewSubItem).Skip(1).Select(Function(s) s.Text))
                   Row.Remove()
               End Sub)
    End Sub

    <Fact>
    Public Sub PecLogStartAsksForAFileAndWritesACsvAndALogRowEachInterval()
        Dim Csv = Path.Combine(NewFolder(), "Drift.csv")
        Dim Form = Ui.Main()
        Ui.Run(Sub()
                   Form.MPecLog.PerformClick()
                   Dim Pec = Fokuspokus.My.MyProject.Forms.FormPecLog
                   ' An interval of 1 with the 2600 ms wait allows two or three intervals, so the
                   ' CSV holds three or four lines counting its header.
                   Pec.NPecIntervall.Value = 1
                   AnswerFile(Csv)
                   Pec.BPecStart.PerformClick()
               End Sub)
        Ui.Wait(2600)
        Ui.Run(Sub() Fokuspokus.My.MyProject.Forms.FormPecLog.BPecClose.PerformClick())
        Dim Rows = File.ReadAllLines(Csv)
        Assert.Equal("Time, PEC Table, RA Error, DEC Error", Rows(0))
        Assert.InRange(Rows.Length, 3, 4)
        ' Each data row holds a time, the PEC table value ending in .000, and RA and DEC errors
        ' with three decimals, all separated by commas.
        Assert.Matches("^\d\d:\d\d:\d\d,\d{3}\.000,-?\d+\.\d{3},-?\d+\.\d{3}$", Rows(1))
        ' The log lies beside the CSV with a .log extension. It uses quoted fields and a decimal
        ' comma, and its frames are numbered from 0000.
        Dim Log = File.ReadAllLines(Path.ChangeExtension(Csv, ".log"))
        Assert.Equal({"""Frame"",""Time"",""RA"",""DEC""", """0000"""}, {Log(0), Log(1).Split(","c)(0)})
        Assert.Matches("^""0001"",""\d+,\d{3}"",""-?\d+,\d"",""-?\d+,\d""$", Log(2))
        ' Both files start with a header and gain one row per interval, so their line counts are
        ' expected to match.
        Assert.Equal(Rows.Length, Log.Length)
    End Sub
End Class
