Imports System.Drawing.Imaging

''' <summary>
''' The picture window's menus and toolbar, driven as a user does; file dialogs are answered with
''' Dialogs.AnswerFile. Each test leaves the shared FormWebcam as it found it.
''' </summary>
Public Class FormWebcamTests
    ''' <summary>
    ''' Three folders up from the test binaries; Stern.tif is read from here, and the
    ''' Fremdprogramm.exe that the camera test starts lies under stubs/bin two folders higher.
    ''' </summary>
    Private Shared ReadOnly Here As String = Path.GetFullPath(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "../../.."))
    Private Shared ReadOnly StandIn As String = Path.Combine(Here, "../../stubs/bin/Fremdprogramm.exe")
    ''' <summary>
    ''' Maps each extension the tests write or save to its GDI+ format; Picture looks the format up
    ''' here, so only these four lowercase extensions work, and the Speichern unter test saves once
    ''' per key.
    ''' </summary>
    Private Shared ReadOnly Formats As New Dictionary(Of String, ImageFormat) From {{".png", ImageFormat.Png}, {".jpg", ImageFormat.Jpeg}, {".bmp", ImageFormat.Bmp}, {".tif", ImageFormat.Tiff}}

    ''' <summary>The picture window; call inside Ui.Run.</summary>
    Private Shared ReadOnly Property Webcam As Fokuspokus.FormWebcam
        Get
            ' The default instance from My.Forms: all tests drive the same window, so each one
            ' sets back what it changes.
            Return Fokuspokus.My.MyProject.Forms.FormWebcam
        End Get
    End Property

    ''' <summary>A dark field of the given grey with one bright star, in the format of its extension.</summary>
    Private Shared Function Picture(ByVal Name As String, ByVal Width As Integer, ByVal Height As Integer, ByVal Grey As Integer, Optional ByVal StarX As Integer = 10) As String
        ' The star is a 3 × 3 white square at StarX, 5, so with the default StarX of 10 the
        ' picture needs at least 13 × 8 pixels to hold it whole.
        Using Bmp As New Bitmap(Width, Height, PixelFormat.Format24bppRgb), G = Graphics.FromImage(Bmp)
            G.Clear(Color.FromArgb(Grey, Grey, Grey))
            G.FillRectangle(Brushes.White, StarX, 5, 3, 3)
            ' Saved in its extension's format, so the window opens each format from a real file.
            Bmp.Save(Name, Formats(Path.GetExtension(Name)))
        End Using
        Return Name
    End Function

    ''' <summary>Bild ▸ Öffnen. Call inside Ui.Run.</summary>
    Private Shared Sub Open(ByVal Name As String)
        ' The answer is set before the click, so the dialog that Öffnen shows takes this name.
        AnswerFile(Name)
        Webcam.MOpen.PerformClick()
    End Sub

    <Fact>
    Public Sub ZoomItemsOfMenuAndToolbarResizeThePictureAndCheckOnlyTheirPair()
        Dim Folder = NewFolder()
        Ui.Main()
        Ui.Run(Sub()
                   Open(Picture(Path.Combine(Folder, "m42.png"), 100, 80, 40))
                   ' 100 × 80 at 400 % gives 400 × 320, and at 25 % it gives 25 × 20.
                   Webcam.MZoom400.PerformClick()
                   Assert.Equal(New Size(400, 320), Webcam.PbWebcam.Size)
                   Webcam.BZoom025.PerformClick()
                   Assert.Equal(New Size(25, 20), Webcam.PbWebcam.Size)
                   Assert.Equal("25%", Webcam.BZoom.Text)
                   ' A zoom step's menu item and toolbar button are checked as a pair, and every
                   ' other step is cleared.
                   Assert.True(Webcam.MZoom025.Checked And Webcam.BZoom025.Checked)
                   Assert.False(Webcam.MZoom400.Checked Or Webcam.BZoom400.Checked Or Webcam.MZoom100.Checked)
                   ' Back to 100 % for later tests.
                   Webcam.MZoom100.PerformClick()
               End Sub)
    End Sub

    <Fact>
    Public Sub CrosshairAndBarlowStayInStepAndMainformsBarlowChangesTheRingScale()
        Dim Folder = NewFolder()
        Ui.Main()
        Ui.Run(Sub()
                   Open(Picture(Path.Combine(Folder, "m13.png"), 200, 160, 40))
                   ' The picture's overlay as PbWebcam_Paint draws it, as pixels.
                   Dim Drawn = Function()
                                   Using Bmp As New Bitmap(200, 160), G = Graphics.FromImage(Bmp)
                                       Webcam.PbWebcam_Paint(Webcam.PbWebcam, New PaintEventArgs(G, New Rectangle(0, 0, 200, 160)))
                                       Return Enumerable.Range(0, 200 * 160).Select(Function(i) Bmp.GetPixel(i Mod 200, i \ 200)).ToArray
                                   End Using
                               End Function
                   Dim Plain = Drawn()
                   ' As Mainform's Synchronisieren on a row with a Barlow lens does.
                   Webcam.MBarlow.Checked = True
                   Assert.True(Webcam.BBarlow.Checked)
                   Assert.NotEqual(Plain, Drawn())
                   Webcam.BBarlow.PerformClick()
                   Assert.False(Webcam.MBarlow.Checked)
                   ' Unchecking through the button restores exactly the pixels without the lens.
                   Assert.Equal(Plain, Drawn())
                   Webcam.BFadenkreuz.PerformClick()
                   Assert.False(Webcam.MFadenkreuz.Checked)
                   ' Red pixels (R over 200, G under 50) come from the crosshair; with it off none
                   ' are drawn.
                   Assert.DoesNotContain(Drawn(), Function(c) c.R > 200 And c.G < 50)
                   ' Turned on again, so the window ends as it started.
                   Webcam.MFadenkreuz.PerformClick()
                   Assert.True(Webcam.BFadenkreuz.Checked)
                   Assert.Contains(Drawn(), Function(c) c.R > 200 And c.G < 50)
               End Sub)
    End Sub

    <Fact>
    Public Sub LoadedDarkFrameIsTakenAwayAndOneOfAnotherSizeSwitchesSubtractionOff()
        Dim Folder = NewFolder()
        Dim Form = Ui.Main()
        Ui.Run(Sub()
                   ' 63 pixels give rows of 189 bytes, padded to 192.
                   Dim Bild = Picture(Path.Combine(Folder, "m57.png"), 63, 48, 40)
                   ' The dark frame is loaded after the picture, then subtraction is switched on.
                   Open(Bild)
                   AnswerFile(Picture(Path.Combine(Folder, "dunkel.png"), 63, 48, 30))
                   Webcam.MDunkelbildLaden.PerformClick()
                   Webcam.MDunkelbildabzugAktiv.PerformClick()
                   ' 40 - 30 = 10, brightened by the curve 2n - n²/255 to 20, up to the last row.
                   Dim Shown = CType(Webcam.PbWebcam.Image, Bitmap)
                   ' Pixel 0,0 and the last pixel 62,47 both read 20, so the subtraction reaches
                   ' the end of each padded row and the last row.
                   Assert.Equal(New Byte() {20, 20}, {Shown.GetPixel(0, 0).R, Shown.GetPixel(62, 47).B})
                   ' A 32 × 24 dark frame no longer fits the 63 × 48 picture.
                   AnswerFile(Picture(Path.Combine(Folder, "klein.png"), 32, 24, 30))
                   Webcam.MDunkelbildLaden.PerformClick()
                   Ui.Messages.Clear()
                   Open(Bild)
                   ' Opening the picture again gives exactly one message, DunkelbildFormat,
                   ' switches subtraction off and shows the plain grey 40.
                   Assert.Equal({Form.ClLang.Text("DunkelbildFormat")}, Ui.Messages)
                   Assert.False(Webcam.MDunkelbildabzugAktiv.Checked)
                   Assert.Equal(40, CType(Webcam.PbWebcam.Image, Bitmap).GetPixel(0, 0).R)
               End Sub)
    End Sub

    <Fact>
    Public Sub SpeichernWritesTheOpenedTiffAndSpeichernUnterEachFormatThatOpensAgain()
        Dim Folder = NewFolder()
        ' A TIFF as other programs write it, with the tags that Mono's GDI+ failed to save again.
        Dim Bild = Path.Combine(Folder, "m31.tif")
        ' The copy gets a write time in 2000, so the overwrite by Speichern shows as a later time.
        File.Copy(Path.Combine(Here, "Stern.tif"), Bild)
        File.SetLastWriteTime(Bild, #1/1/2000#)
        Ui.Main()
        Ui.Run(Sub()
                   ' Speichern writes the opened file back; Speichern unter then writes neu.png,
                   ' neu.jpg, neu.bmp and neu.tif.
                   Open(Bild)
                   Webcam.MSpeichern.PerformClick()
                   For Each Extension In Formats.Keys
                       AnswerFile(Path.Combine(Folder, "neu" & Extension))
                       Webcam.MSpeichernunter.PerformClick()
                   Next
               End Sub)
        Assert.True(File.GetLastWriteTime(Bild) > #1/1/2000#)
        ' The TIFF and the four new files: five in all.
        Assert.Equal(5, Directory.GetFiles(Folder).Length)
        For Each Saved In Directory.GetFiles(Folder)
            ' Each file is read from a stream kept open while the image exists; every one must be
            ' 64 × 48 and in the format its extension names.
            Using Stream = File.OpenRead(Saved), Read = Image.FromStream(Stream)
                Assert.Equal(New Size(64, 48), Read.Size)
                Assert.Equal(Formats(Path.GetExtension(Saved)), Read.RawFormat)
            End Using
        Next
    End Sub

    <Fact>
    Public Sub SpeichernNeverWritesOverARawFileButAsksForAName()
        Dim Folder = NewFolder()
        Dim Raw = Path.Combine(Folder, "IMG_0001.cr2")
        File.WriteAllText(Raw, "RAW")
        Ui.Main()
        Ui.Run(Sub()
                   Open(Picture(Path.Combine(Folder, "m1.png"), 64, 48, 40))
                   ' As after a RAW picture is decoded (PrDcraw_Exited).
                   Webcam.SaveFileDialog.FileName = Raw
                   ' The question that Speichern shows is answered with its accept button.
                   WhenShown("DialogForm", Sub(Dialog) CType(Dialog.AcceptButton, Button).PerformClick())
                   Webcam.MSpeichern.PerformClick()
               End Sub)
        ' The RAW file keeps its content, and the picture goes to IMG_0001.bmp beside it.
        Assert.Equal("RAW", File.ReadAllText(Raw))
        Assert.True(File.Exists(Path.Combine(Folder, "IMG_0001.bmp")))
    End Sub

    <Fact>
    Public Sub ToolbarFollowsTheMenusEnabledStateAndStepsThroughAFolderOfThree()
        Dim Folder = NewFolder()
        For i = 1 To 3
            ' Stars at x 10, 20 and 30 make the three pictures differ.
            Picture(Path.Combine(Folder, "stern" & i & ".png"), 64, 48, 40, 10 * i)
        Next
        Ui.Main()
        Ui.Run(Sub()
                   ' From the middle picture both step buttons are on, and the search buttons are
                   ' off.
                   Open(Path.Combine(Folder, "stern2.png"))
                   Assert.True(Webcam.BGetNextPic.Enabled And Webcam.BGetPrevPic.Enabled)
                   Assert.False(Webcam.BSuchen.Enabled Or Webcam.BSuchenBeenden.Enabled)
                   Webcam.BGetNextPic.PerformClick()
                   ' The window title ends with the shown file's name.
                   Assert.EndsWith("stern3.png", Webcam.Text)
                   Webcam.BGetPrevPic.PerformClick()
                   Webcam.BGetPrevPic.PerformClick()
                   Assert.EndsWith("stern1.png", Webcam.Text)
                   ' The toolbar button follows the menu item's Enabled; switched off again
                   ' afterwards.
                   Webcam.MSuchen.Enabled = True
                   Assert.True(Webcam.BSuchen.Enabled)
                   Webcam.MSuchen.Enabled = False
               End Sub)
    End Sub

    <Fact>
    Public Sub CameraProgramsPictureIsShownAndEndingTheProgramUnchecksTheMode()
        Dim Folder = NewFolder()
        Dim Form = Ui.Main()
        Dim Program = Ui.Run(Function()
                                 ' Fremdprogramm.exe as the camera program and the new folder as
                                 ' its picture folder.
                                 Fokuspokus.My.MySettings.Default.ProgWebcam = StandIn
                                 Fokuspokus.My.MySettings.Default.Webcamordner = Folder
                                 ' The external camera mode starts the program and sets the main
                                 ' form's CbDslr to 2.
                                 Webcam.MWebcamExt.PerformClick()
                                 Assert.Equal(2, Form.CbDslr.SelectedIndex)
                                 ' The Process is returned so the test can end the program from
                                 ' outside.
                                 Return Webcam.PrWebcam
                             End Function)
        ' Written into the watched folder after the start, as the camera program would write it.
        Dim Bild = Picture(Path.Combine(Folder, "IMG_0001.jpg"), 64, 48, 40)
        ' Up to 100 × 100 ms for the window to show the picture.
        For i = 1 To 100
            Ui.Wait(100)
            If Ui.Run(Function() Webcam.Text.EndsWith("IMG_0001.jpg")) Then Exit For
        Next
        ' Speichern writes the shown picture under its own name.
        Assert.Equal(Bild, Ui.Run(Function() Webcam.SaveFileDialog.FileName))
        ' Killing the program runs its Exited handler, which must uncheck the mode, stop the
        ' watcher and set CbDslr back to 0.
        Program.Kill()
        For i = 1 To 50
            Ui.Wait(100)
            If Not Ui.Run(Function() Webcam.MWebcamExt.Checked) Then Exit For
        Next
        Ui.Run(Sub()
                   Assert.False(Webcam.MWebcamExt.Checked Or Webcam.FileSystemWatcher.EnableRaisingEvents)
                   Assert.Equal(0, Form.CbDslr.SelectedIndex)
               End Sub)
    End Sub

    <Fact>
    Public Sub ExternalModesReportAMissingProgramOrFolderAndDoNotWatch()
        Dim Form = Ui.Main()
        Ui.Run(Sub()
                   ' Paths named fehlt.exe and fehlt under new folders; the DSLR folder itself is
                   ' a new folder, so for the DSLR mode only the program is missing.
                   Fokuspokus.My.MySettings.Default.ProgDslr = Path.Combine(NewFolder(), "fehlt.exe")
                   Fokuspokus.My.MySettings.Default.DslrOrdner = NewFolder()
                   Fokuspokus.My.MySettings.Default.ProgWebcam = Path.Combine(NewFolder(), "fehlt.exe")
                   Fokuspokus.My.MySettings.Default.Webcamordner = Path.Combine(NewFolder(), "fehlt")
                   Ui.Messages.Clear()
                   Webcam.MDslrExt.PerformClick()
                   ' Neither mode stays checked, and the watcher stays off.
                   Assert.False(Webcam.MDslrExt.Checked Or Webcam.FileSystemWatcher.EnableRaisingEvents)
                   Webcam.MWebcamExt.PerformClick()
                   Assert.False(Webcam.MWebcamExt.Checked Or Webcam.FileSystemWatcher.EnableRaisingEvents)
                   Assert.Equal(0, Form.CbDslr.SelectedIndex)
                   ' Two messages, the DSLR problem first and the camera-watching problem second,
                   ' each starting with its table text.
                   Assert.Equal(2, Ui.Messages.Count)
                   Assert.StartsWith(Form.ClLang.Text("ProblemDslr"), Ui.Messages(0))
                   Assert.StartsWith(Form.ClLang.Text("ProblemKameraBeobachten"), Ui.Messages(1))
               End Sub)
    End Sub

    ''' <summary>Guiding aktiv: each picture that the window takes is searched for the star near
    ''' the target, the centre of a new picture size, and the distance is shown in pixels.</summary>
    <Fact>
    Public Sub GuidingMeasuresASaturatedStarAtTheCentreOfItsDisc()
        Dim Bild = Path.Combine(NewFolder(), "guide.png")
        ' A saturated star, a flat white disc 7 pixels wide around 165,117; the target is 160,120.
        Using Bmp As New Bitmap(320, 240, PixelFormat.Format24bppRgb)
            For x = 161 To 169
                For y = 113 To 121
                    ' Pixels closer than 3.5 to 165,117 inside the square 161..169 × 113..121 are
                    ' white.
                    If (x - 165) ^ 2 + (y - 117) ^ 2 < 3.5 ^ 2 Then Bmp.SetPixel(x, y, Color.White)
                Next
            Next
            Bmp.Save(Bild, ImageFormat.Png)
        End Using
        Dim Form = Ui.Main()
        Ui.Run(Sub()
                   ' Exact guiding on, so opening the picture runs the measurement.
                   Form.CbGuideExact.Checked = True
                   Try
                       Open(Bild)
                       ' Trimming G, X, Y, the colon, p and x from both ends leaves the number;
                       ' the star lies 5 px right of and 3 px above the target 160,120, shown as
                       ' about -5 in RA and +3 in Dec.
                       Assert.InRange(CDbl(Webcam.TssGuideRa.Text.Trim("G"c, "X"c, ":"c, "p"c, "x"c)), -5.5, -4.5)
                       Assert.InRange(CDbl(Webcam.TssGuideDec.Text.Trim("G"c, "Y"c, ":"c, "p"c, "x"c)), 2.5, 3.5)
                   Finally
                       ' Off again in Finally, so later Opens don't measure.
                       Form.CbGuideExact.Checked = False
                   End Try
               End Sub)
    End Sub
End Class
