Imports System.Text.RegularExpressions

''' <summary>
''' The device jobs against the stand-ins, started as the README starts them: socat links COM1 in
''' the test's working folder (the program's folder) to telescope.pty, where the telescope
''' stand-in listens; the parallel port is the inpout32 stand-in that the program loads.
''' </summary>
Public Class DeviceTests
    ''' <summary>Starts socat and the telescope stand-in, reads the stand-in's lines, and at the
    ''' end disconnects the program and ends both.</summary>
    Private Class Mount
        Implements IDisposable
        ''' <summary>
        ''' Every output line of telescope.exe in arrival order; lines are added on the process's
        ''' output-reading thread, so each read or write of the list holds SyncLock Lines.
        ''' </summary>
        Private ReadOnly Lines As New List(Of String)
        ''' <summary>
        ''' Index of the first line WaitFor has not yet passed; WaitFor moves it past each match, so
        ''' two waits for the same command find two different lines.
        ''' </summary>
        Private Seen As Integer
        Private ReadOnly Socat As Process
        Private ReadOnly Telescope As New Process

        Public Sub New()
            ' Deleting old links first lets the wait below see only the link this socat makes.
            RemoveLinks()
            ' socat joins two new pseudo-terminals and names them by the links COM1 and
            ' telescope.pty in the working folder; raw,echo=0 passes the bytes unchanged and sends
            ' nothing back to the writer.
            Socat = Process.Start(New ProcessStartInfo("socat", "pty,raw,echo=0,link=COM1 pty,raw,echo=0,link=telescope.pty") With {.UseShellExecute = False})
            ' The test host has the stand-ins' folder as LD_LIBRARY_PATH (see the test project).
            Dim StandIns = Environment.GetEnvironmentVariable("LD_LIBRARY_PATH")
            Telescope.StartInfo = New ProcessStartInfo("mono", """" & Path.Combine(StandIns, "telescope.exe") & """ telescope.pty") With
                                  {.UseShellExecute = False, .RedirectStandardOutput = True}
            ' The handler also runs with Nothing as Data when the output ends; that call adds no
            ' line.
            AddHandler Telescope.OutputDataReceived, Sub(s, e)
                                                         SyncLock Lines
                                                             If e.Data IsNot Nothing Then Lines.Add(e.Data)
                                                         End SyncLock
                                                     End Sub
            ' telescope.exe opens telescope.pty at once and fails if it is missing, so this waits
            ' up to 50 × 100 ms = 5 s for socat to create the link.
            For i = 1 To 50
                If File.Exists("telescope.pty") Then Exit For
                Threading.Thread.Sleep(100)
            Next
            Telescope.Start()
            Telescope.BeginOutputReadLine()
            WaitFor("telescope:")
        End Sub

        ''' <summary>Trennen and Verbinden, so the setup burst goes out again.</summary>
        Public Function Connect() As Fokuspokus.Mainform
            ' Trennen before Verbinden makes the program open COM1 afresh even if an earlier test
            ' left it connected, so the whole setup burst is written again.
            Dim Form = Ui.Main()
            Ui.Run(Sub()
                       Form.TS_Trennen.PerformClick()
                       Form.TS_Verbinden.PerformClick()
                   End Sub)
            ' #2:Ss1 is the burst's last command (see the first test), so Seen ends past the burst
            ' and later waits start at the commands after it.
            WaitFor("#2:Ss1")
            Return Form
        End Function

        ''' <summary>Hands the mount's replies to the program, as the port's DataReceived does where
        ''' it is raised (Mono never raises it).</summary>
        Public Sub Answer()
            ' The pause gives telescope.exe time to write its replies into the pseudo-terminal
            ' before Lx200Answer reads them on the UI thread.
            Threading.Thread.Sleep(200)
            Ui.Run(Sub() Ui.Main().Lx200Answer())
        End Sub

        ''' <summary>The next line that starts with the command; the lines before it are passed.</summary>
        Public Function WaitFor(ByVal Command As String) As String
            ' Up to 100 scans with 50 ms waits, about 5 s; each scan looks only at lines from Seen
            ' on.
            For i = 1 To 100
                SyncLock Lines
                    For j = Seen To Lines.Count - 1
                        If Lines(j).StartsWith(Command) Then
                            Seen = j + 1
                            Return Lines(j)
                        End If
                    Next
                End SyncLock
                ' The wait is outside the SyncLock, so the output thread can add lines meanwhile.
                Ui.Wait(50)
            Next
            ' The message lists all lines, passed ones too, so a failure shows the whole exchange.
            Throw New TimeoutException(Command & " not among: " & String.Join(vbLf, Lines))
        End Function

        Public Function Commands() As String()
            SyncLock Lines
                ' The first word of each line is the command as telescope.exe prints it, with "#"
                ' in front, for example "#:GD"; this ignores Seen and skips only the listening
                ' line.
                Return Lines.Skip(1).Select(Function(l) l.Split(" "c)(0)).ToArray
            End SyncLock
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
            ' Trennen first, so the program closes COM1 while the pseudo-terminal still exists.
            Ui.Run(Sub() Ui.Main().TS_Trennen.PerformClick())
            Telescope.Kill()
            Socat.Kill()
            ' The links are deleted only after socat has exited.
            Socat.WaitForExit()
            RemoveLinks()
        End Sub

        ''' <summary>The links of a killed socat would point at other pseudo-terminals.</summary>
        Private Shared Sub RemoveLinks()
            ' File.Delete raises no error for a missing file, so this also works before the first
            ' socat has run.
            File.Delete("COM1")
            File.Delete("telescope.pty")
        End Sub
    End Class

    ''' <summary>
    ''' Parses the state line's "Dec sDD:MM:SS.S" into arc-seconds with the sign applied to the sum;
    ''' "Dec -45:01:30.0" gives -(45 × 3600 + 60 + 30) = -162090.
    ''' </summary>
    Private Shared Function Dec(ByVal Line As String) As Double
        Dim m = Regex.Match(Line, "Dec ([+-])(\d+):(\d+):([\d.]+)")
        Return If(m.Groups(1).Value = "-", -1, 1) * (m.Groups(2).Value * 3600 + m.Groups(3).Value * 60 + Val(m.Groups(4).Value))
    End Function

    ''' <summary>
    ''' The signed focuser run time in ms, from "focus -1234 in" the value -1234, converted
    ''' implicitly to Double.
    ''' </summary>
    Private Shared Function Focus(ByVal Line As String) As Double
        Return Regex.Match(Line, "focus (-?\d+)").Groups(1).Value
    End Function

    <Fact>
    Public Sub VerbindenSendsTheSetupBurstAndTheDecReplyReadsBack()
        Using Mount As New Mount
            Dim Form = Mount.Connect()
            ' The setup burst in the exact order telescope.exe received it, beginning with the Dec
            ' query.
            Assert.Equal({"#:GD", "#:Q", "#0T", "#<X", "#0P", "#1:Ss0", "#2:Ss1"}, Mount.Commands)
            ' The reply carries telescope.exe's starting Dec of 45°, which must reach both the
            ' picture window's status text and DeklinationGrad.
            Mount.Answer()
            Ui.Run(Sub()
                       Assert.Equal("DE: +45°00'", Fokuspokus.My.MyProject.Forms.FormWebcam.TssDeklination.Text)
                       Assert.Equal(45.0, Form.DeklinationGrad)
                       Form.TS_Trennen.PerformClick()
                       Assert.False(Form.SerialPortMont.IsOpen)
                   End Sub)
        End Using
    End Sub

    ''' <summary>A focus time over 1000 ms, so TimerFocus ends the move (each step doubles at most).</summary>
    Private Shared Sub LongFocusTime(ByVal Form As Fokuspokus.Mainform)
        Form.Tabstrip.SelectedTab = Form.TP_Focus
        ' One assignment may not reach 2000, so the value is set to Maximum until it is at least
        ' 2000.
        Do While Form.N_Focustime.Value < 2000
            Form.N_Focustime.Value = Form.N_Focustime.Maximum
        Loop
    End Sub

    <Fact>
    Public Sub FocuserInRunsItsTimeAndOutRunsUntilStopp()
        Using Mount As New Mount
            Dim Form = Mount.Connect()
            Ui.Run(Sub()
                       LongFocusTime(Form)
                       Form.B_FocusIn.PerformClick()
                   End Sub)
            ' Time is read once #:F+ has arrived, after the in move has begun.
            Mount.WaitFor("#:F+")
            Dim Time = Ui.Run(Function() Form.TimerFocus.Interval)
            Dim Position = Focus(Mount.WaitFor("#:FQ"))
            ' In counts down, so after its run the position is about -Time; the range allows 150
            ' ms of extra run and 50 ms less.
            Assert.InRange(Position, -Time - 150, -Time + 50)
            Ui.Run(Sub() Form.B_FocusOut.PerformClick())
            Mount.WaitFor("#:F-")
            Ui.Wait(300)
            Ui.Run(Sub() Form.B_FocusStop.PerformClick())
            ' Out counts up from Position during the roughly 300 ms before Stopp; 250 to 500
            ' leaves room for the delays of the UI and the pseudo-terminal.
            Assert.InRange(Focus(Mount.WaitFor("#:FQ")) - Position, 250, 500)
        End Using
    End Sub

    <Fact>
    Public Sub FocuserOnLptSetsAndClearsTheDirectionPins()
        ' No Mount here: with PortMont set to LPT1(0378) the focuser works on the parallel port,
        ' and Inp reads its data bits back.
        Dim Form = Ui.Main()
        Ui.Run(Sub()
                   Fokuspokus.My.MySettings.Default.PortMont = "LPT1(0378)"
                   Try
                       LongFocusTime(Form)
                       ' Pinout 8 and Pinin 9 are data bits 6 and 7 of LPT1 (0378).
                       Form.B_FocusOut.PerformClick()
                       ' &HC0 keeps bits 6 and 7: out sets only bit 6 (&H40), in only bit 7
                       ' (&H80), and Stopp clears both.
                       Assert.Equal(&H40, Fokuspokus.Mainform.Inp(&H378) And &HC0)
                       Form.B_FocusStop.PerformClick()
                       Form.B_FocusIn.PerformClick()
                       Assert.Equal(&H80, Fokuspokus.Mainform.Inp(&H378) And &HC0)
                       Form.B_FocusStop.PerformClick()
                       Assert.Equal(0, Fokuspokus.Mainform.Inp(&H378) And &HC0)
                   Finally
                       ' Restoring COM1 in Finally keeps a failing assert from leaving later tests
                       ' on the parallel port.
                       Fokuspokus.My.MySettings.Default.PortMont = "COM1"
                   End Try
               End Sub)
    End Sub

    <Fact>
    Public Sub GuidePulseMovesDecBySpeedTimesTimeAndUndoMovesItBack()
        Using Mount As New Mount
            Dim Form = Mount.Connect()
            Ui.Run(Sub()
                       Form.Tabstrip.SelectedTab = Form.TP_Focus
                       ' x2 is the guide speed whose pulse moves the sky at 1 × 15"/s.
                       Form.CB_GuideSpeed.SelectedIndex = Fokuspokus.Mainform.GuideSpeedValue.x2
                       Form.N_GuidePulse.Value = 1000
                       Form.B_N.PerformClick()
                   End Sub)
            Mount.WaitFor("#<G")
            ' The pulse is preceded by <G and the speed command :RG; the Dec printed with :RG is
            ' the position before the move.
            Dim Start = Dec(Mount.WaitFor("#:RG"))
            ' "#:M" matches any of the four move commands.
            Mount.WaitFor("#:M")
            ' x2 moves the sky by 1 x 15"/s: 1000 ms gives 15".
            Dim Moved = Dec(Mount.WaitFor("#:Q")) - Start
            ' Abs because only the distance is checked; 14" to 16" allows about 67 ms of timing
            ' error either way, since 1" takes 1/15 s.
            Assert.InRange(Math.Abs(Moved), 14, 16)
            Ui.Run(Sub() Form.MLetzteAusrichtungRück.PerformClick())
            Mount.WaitFor("#:M")
            ' Undo runs another move that must bring Dec back to within 1" of Start.
            Assert.InRange(Dec(Mount.WaitFor("#:Q")) - Start, -1, 1)
            ' TimerGuide gives the guide and focus buttons back 200 ms after the pulse.
            Ui.Wait(300)
        End Using
    End Sub

    <Fact>
    Public Sub TrackingIntellyBlickWestAndParkenSetTheMount()
        Using Mount As New Mount
            Dim Form = Mount.Connect()
            Ui.Run(Sub()
                       ' Index 1 is expected to give solar tracking.
                       Form.CB_Trackspeed.SelectedIndex = 1
                       Form.CbIntelly.Checked = True
                       Form.CB_EW.Checked = True
                       Form.MParken.PerformClick()
                   End Sub)
            ' The park command's line carries the whole mount state after it, so one line checks
            ' tracking, Intelly, view and parking together.
            Dim Line = Mount.WaitFor("#S")
            Assert.Contains("tracking solar intelly on view west", Line)
            Assert.Contains("parked on", Line)
            ' Set back so later tests start with index 0 tracking, Intelly off and east view.
            Ui.Run(Sub()
                       Form.CB_Trackspeed.SelectedIndex = 0
                       Form.CbIntelly.Checked = False
                       Form.CB_EW.Checked = False
                   End Sub)
        End Using
    End Sub

    <Fact>
    Public Sub PecMenuShowsTheStatusBitsOfTheMount()
        Using Mount As New Mount
            Dim Form = Mount.Connect()
            Mount.WaitFor("#:GR")
            ' After #:GR the replies written so far are handed to the program.
            Mount.Answer()
            Ui.Run(Sub()
                       ' Opening the menu must show check marks from the status bits telescope.exe
                       ' reports: PEC on and training set, paddle PEC clear.
                       Form.MPecAktiv.Checked = True
                       Form.MPecNeu.Checked = True
                       Form.MPec.ShowDropDown()
                       Assert.True(Form.MPecTraining.Checked And Form.MPecAktiv.Checked)
                       Assert.False(Form.MPecPaddleStatus.Checked)
                       Form.MPecStopp.PerformClick()
                       Form.MPec.HideDropDown()
                   End Sub)
            ' By #:XYR, Stopp has ended the training and the table is marked saved.
            Assert.Contains("training off table saved", Mount.WaitFor("#:XYR"))
            ' PEC off again for later tests.
            Ui.Run(Sub() Form.MPecAktiv.Checked = False)
        End Using
    End Sub

    ''' <summary>After Stopp the series runs out through its save pause; with the shortest pause
    ''' it ends in this test, not in a later one.</summary>
    Private Shared Sub RunOut(ByVal Form As Fokuspokus.Mainform)
        ' The pause is kept so it can be set back at the end.
        Dim Pause = Ui.Run(Function() Form.NDslrSaveTime.Value)
        Ui.Run(Sub() Form.NDslrSaveTime.Value = Form.NDslrSaveTime.Minimum)
        ' Waits up to 50 × 100 ms for the finished message.
        For i = 1 To 50
            Ui.Wait(100)
            If Ui.Run(Function() Form.TSS_Message.Text = Form.ClLang.Text("DslrBeendet")) Then Exit For
        Next
        Ui.Run(Sub() Form.NDslrSaveTime.Value = Pause)
    End Sub

    <Fact>
    Public Sub DslrSeriesSwitchesTheShutterPinOnTheParallelPort()
        Dim Form = Ui.Main()
        ' No message may name inpout32 before the parallel port is used.
        Assert.DoesNotContain(Ui.Messages, Function(m) m.Contains("inpout32"))
        Ui.Run(Sub()
                   Form.Tabstrip.SelectedTab = Form.TPDslr
                   Form.BDslrSerieStart.PerformClick()
                   ' DslrPin 3 is data bit 1 of LPT1 (0378).
                   Assert.Equal(2, Fokuspokus.Mainform.Inp(&H378) And 2)
                   ' The second click ends the series.
                   Form.BDslrSerieStart.PerformClick()
               End Sub)
        Ui.Wait(300)
        ' 300 ms later the shutter bit must be clear again.
        Assert.Equal(0, Fokuspokus.Mainform.Inp(&H378) And 2)
        RunOut(Form)
    End Sub

    <Fact>
    Public Sub DslrShutterOnTheMountPortSendsTheShutterCommands()
        Dim Settings = Fokuspokus.My.MySettings.Default
        Using Mount As New Mount
            Dim Form = Mount.Connect()
            Try
                Ui.Run(Sub()
                           ' DslrPort COM1 with DslrComPortMode 1 makes the shutter go out on the
                           ' mount's port as >R and <R.
                           Settings.DslrPort = "COM1"
                           Settings.DslrComPortMode = 1
                           Form.Tabstrip.SelectedTab = Form.TPDslr
                           Form.BDslrSerieStart.PerformClick()
                           Form.BDslrSerieStart.PerformClick()
                       End Sub)
                ' Shutter on, then off, in that order.
                Assert.Contains("shutter on", Mount.WaitFor("#>R"))
                Assert.Contains("shutter off", Mount.WaitFor("#<R"))
                RunOut(Form)
            Finally
                Ui.Run(Sub()
                           ' Restored in Finally to LPT1(0378) and mode 0 for the parallel port
                           ' tests.
                           Settings.DslrPort = "LPT1(0378)"
                           Settings.DslrComPortMode = 0
                       End Sub)
            End Try
        End Using
    End Sub
End Class
