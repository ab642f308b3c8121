''' <summary>
''' The outside programs, laid out as the README lays them out: dcraw.exe, exiftool.exe and the
''' program stand-in (stubs/bin/Fremdprogramm.exe) in the program's folder, and the update server.
''' </summary>
Public Class OutsideProgramTests
    ''' <summary>
    ''' Five levels above the test binaries' folder is the repository root that holds the stubs and
    ''' the test picture.
    ''' </summary>
    Private Shared ReadOnly Repo As String = Path.GetFullPath(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "../../../../.."))
    Private Shared ReadOnly StandIn As String = Path.Combine(Repo, "stubs", "bin", "Fremdprogramm.exe")

    Private Shared Function Run(ByVal Program As String, ByVal Arguments As String) As String
        ' Standard output is redirected so the reply can be returned, for example the exif title
        ' read in the raw picture test.
        Dim Info As New ProcessStartInfo(Program, Arguments) With {.UseShellExecute = False, .RedirectStandardOutput = True}
        Using Started = Process.Start(Info)
            ' The output is read to the end before WaitForExit, so the child cannot block on a
            ' full output pipe while the test waits for it.
            Dim Output = Started.StandardOutput.ReadToEnd.Trim
            Started.WaitForExit()
            Return Output
        End Using
    End Function

    <Fact>
    Public Sub RawPictureInTheWatchedFolderIsConvertedShownAndGetsTheExifTitle()
        Dim Program = NewFolder()
        ' Symbolic links put the converter and the exif tool under the names the program looks for
        ' in its folder.
        Run("ln", "-s """ & Path.Combine(Repo, "stubs", "dcraw.exe") & """ """ & Path.Combine(Program, "dcraw.exe") & """")
        Run("ln", "-s /usr/bin/exiftool """ & Path.Combine(Program, "exiftool.exe") & """")
        Dim Watched = NewFolder()
        Dim Raw = Path.Combine(Watched, "M13.pef")
        Dim Form = Ui.Main()
        Dim Webcam = Ui.Run(Function() Fokuspokus.My.MyProject.Forms.FormWebcam)
        Dim Settings = Fokuspokus.My.MySettings.Default
        ' The program folder is saved here and set back after the test, since the form is shared
        ' with the other tests.
        Dim Saved = Ui.Run(Function() Form.FokuspokusDirectory)
        Ui.Run(Sub()
                   Form.FokuspokusDirectory = Program
                   Settings.ExifUpdate = True
                   Form.TbExifTitel.Text = "M13 Herkules"
                   ' Bild ▸ Ordner beobachten, without its folder dialog.
                   Webcam.FileSystemWatcher.EnableRaisingEvents = False
                   Webcam.FileSystemWatcher.Path = Watched
                   Webcam.FileSystemWatcher.EnableRaisingEvents = True
               End Sub)
        ' The raw file is copied in only after the watcher runs, so its creation raises an event.
        File.Copy(Path.Combine(Repo, "tests", "Fokuspokus.Tests", "Stern.pef"), Raw)
        Dim Title = ""
        ' Up to 100 rounds of 200 ms, about 20 seconds, are given for conversion, display and the
        ' title.
        For i = 1 To 100
            Ui.Wait(200)
            ' -s3 prints only the tag's value, so an empty reply means no title has been written
            ' yet.
            Title = Run("exiftool", "-s3 -ImageDescription """ & Raw & """")
            ' The title can be written before the picture is shown, so both are awaited.
            If Title <> "" AndAlso Ui.Run(Function() Webcam.Text.EndsWith("M13.pef")) Then Exit For
        Next
        Ui.Run(Sub()
                   ' Watching, exif updating, title and program folder are set back before the
                   ' asserts, so a failure leaves none of them in place.
                   Webcam.FileSystemWatcher.EnableRaisingEvents = False
                   Settings.ExifUpdate = False
                   Form.TbExifTitel.Text = ""
                   Form.FokuspokusDirectory = Saved
                   ' The converted picture is shown at 32 by 24 pixels.
                   Assert.Equal(New Size(32, 24), Webcam.PbWebcam.Image.Size)
                   Assert.EndsWith("M13.pef", Webcam.Text)
               End Sub)
        Assert.Equal("M13 Herkules", Title)
    End Sub

    <Fact>
    Public Sub NotesEditorGetsTheListsNotesFileAndClosingItUnchecksNotiz()
        ' The test's working folder is the program's folder.
        If Not File.Exists("wordpad.exe") Then File.Copy(StandIn, "wordpad.exe")
        ' Directory.Exists does not expand the percent signs, so a folder with this literal name
        ' is made as a link to the working folder.
        If Not Directory.Exists("%HOMEDRIVE%%HOMEPATH%") Then Run("ln", "-s . %HOMEDRIVE%%HOMEPATH%")
        Dim List = Path.Combine(NewFolder(), "Okulare.txt")
        ' A list holding only a speed line is enough for Öffnen to accept it and give Notiz a
        ' notes file to open.
        File.WriteAllLines(List, {"<Speed>1"})
        Dim Form = Ui.Main()
        Dim Editor = Ui.Run(Function()
                                Form.Dataloss = False
                                AnswerFile(List)
                                Form.ÖffnenToolStripMenuItem.PerformClick()
                                ' M_Notiz starts the editor with the list's notes file; PC_Notiz
                                ' is that process.
                                Form.M_Notiz.PerformClick()
                                Return Form.PC_Notiz
                            End Function)
        ' The notes file has the list's name with the extension .rtf and is passed in quotes.
        Assert.Equal("""" & Path.ChangeExtension(List, ".rtf") & """", Editor.StartInfo.Arguments)
        Assert.False(Editor.HasExited)
        ' Killing the editor must uncheck Notiz; the form is polled for up to about 5 seconds for
        ' that.
        Editor.Kill()
        For i = 1 To 50
            Ui.Wait(100)
            If Not Ui.Run(Function() Form.M_Notiz.Checked) Then Exit For
        Next
        ' The menu item and the toolbar button are both unchecked.
        Assert.False(Ui.Run(Function() Form.M_Notiz.Checked Or Form.TSB_Notiz.Checked))
    End Sub

    ''' <summary>python3's http.server on a free port, serving the reply file for the build under
    ''' the path the program asks its proxy for; the program's web requests go through it.</summary>
    Private Class UpdateServer
        Implements IDisposable
        Public Shared ReadOnly Build As Reflection.AssemblyName = GetType(Fokuspokus.ClUpdateCheck).Assembly.GetName
        ''' <summary>
        ''' Through a proxy the request carries the whole URL, and http.server maps each of its
        ''' parts, the scheme included, onto a folder, so the reply sits at this path under the
        ''' served root.
        ''' </summary>
        Public ReadOnly Folder As String = Path.Combine(NewFolder(), "http:", "updates.example", "Software", "UpdateCheck")
        Private ReadOnly Server As Process
        Private ReadOnly Saved As Net.IWebProxy = Net.WebRequest.DefaultWebProxy

        Public Sub New(ByVal Version As Version)
            Directory.CreateDirectory(Folder)
            ' The reply file is named after the assembly and lists the version fields one per
            ' line; DownloadFile points to Neu.txt in the same folder.
            File.WriteAllLines(Path.Combine(Folder, Build.Name), {"Program=" & Build.Name, "Major=" & Version.Major, "Minor=" & Version.Minor,
                               "Build=" & Version.Build, "Revision=" & Version.Revision, "DownloadFile=http://updates.example/Software/UpdateCheck/Neu.txt"})
            File.WriteAllText(Path.Combine(Folder, "Neu.txt"), "Update")
            ' Port 0 lets the system pick a free port; the listener is stopped at once so the
            ' server can bind to it.
            Dim Free As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
            Free.Start()
            Dim Port = CType(Free.LocalEndpoint, Net.IPEndPoint).Port
            Free.Stop()
            ' Four levels above Folder is the root from which the URL's parts are resolved.
            Server = Process.Start(New ProcessStartInfo("python3", "-m http.server " & Port & " --bind 127.0.0.1 --directory """ & Path.GetFullPath(Path.Combine(Folder, "../../../..")) & """") With {.UseShellExecute = False})
            ' The server is given up to 50 tries of 100 ms to accept a connection before requests
            ' are sent to it.
            For i = 1 To 50
                Try
                    Using New Net.Sockets.TcpClient("127.0.0.1", Port)
                    End Using
                    Exit For
                Catch ex As Net.Sockets.SocketException
                    Threading.Thread.Sleep(100)
                End Try
            Next
            ' The program's web requests now go through the local server; Dispose puts back the
            ' saved proxy.
            Net.WebRequest.DefaultWebProxy = New Net.WebProxy("http://127.0.0.1:" & Port)
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            Net.WebRequest.DefaultWebProxy = Saved
            ' The server runs until it is killed, and WaitForExit holds until it has gone.
            Server.Kill()
            Server.WaitForExit()
        End Sub
    End Class

    <Fact>
    Public Sub VersionCheckFindsTheNewerVersionShowsItsButtonAndDownloadsTheFile()
        Dim Form = Ui.Main()
        Dim Current = UpdateServer.Build.Version
        Dim Target = Path.Combine(NewFolder(), "Neu.txt")
        ' The server offers a version one minor step above the running build, so the check must
        ' report it as newer.
        Using New UpdateServer(New Version(Current.Major, Current.Minor + 1, 0, 0))
            ' No to the first question leaves the update button showing, so it can be used below.
            Ui.Answers.Enqueue(DialogResult.No)
            Ui.Run(Sub() Form.MNeueVersion.PerformClick())
            Assert.Matches("newer version|neuere Programmversion", Ui.Messages.Last)
            Assert.True(Ui.Run(Function() Form.BUpdateCheck.Visible))
            ' Yes to the next question, and the queued file name as the download target.
            Ui.Answers.Enqueue(DialogResult.Yes)
            Ui.Run(Sub()
                       AnswerFile(Target)
                       Form.BUpdateCheck.PerformClick()
                   End Sub)
            Assert.Equal("Update", File.ReadAllText(Target))
            ' The button is hidden again once the download has been made.
            Assert.False(Ui.Run(Function() Form.BUpdateCheck.Visible))
        End Using
    End Sub

    <Fact>
    Public Sub VersionCheckSaysThereIsNoneForTheSameVersion()
        Dim Form = Ui.Main()
        ' The offered version equals the running build, so no newer version is reported and the
        ' button stays hidden.
        Using New UpdateServer(UpdateServer.Build.Version)
            Ui.Run(Sub() Form.MNeueVersion.PerformClick())
            Assert.Matches("no newer version|keine neuere Programmversion", Ui.Messages.Last)
            Assert.False(Ui.Run(Function() Form.BUpdateCheck.Visible))
        End Using
    End Sub
End Class
