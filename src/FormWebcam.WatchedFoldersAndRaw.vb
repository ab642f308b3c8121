' Lets the camera form take its pictures from files instead of a live stream. A folder is watched,
' either one chosen by hand or the save folder of an external DSLR or camera program started here,
' and each new image file that arrives is opened. RawOpen and RawDecode start dcraw on a RAW file,
' and PrDcraw_Exited opens the TIFF it writes. Next and previous step through the folder's names
' around OpenFileDialog.FileName, which the watcher and the dcraw exit handler both update, so
' stepping starts from the latest picture. PicProcess subtracts a dark frame, runs AutoGuide and
' estimates the background level. This form and a second instance tagged Kamera2Tag share
' Mainform.CbDslr: indices 1 to 3 belong to the first form and 4 to 6 to the second.
Imports System.Drawing.Imaging
Imports System.IO
Imports System.Threading.Thread
Imports System.Runtime.InteropServices

Partial Public Class FormWebcam
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Finds the name before filenameIn in Filenames, which FilenamesLesen fills from the dialog's
    ''' folder. An exact match at index c gives Filenames(c - 1). Running off the end of the array
    ''' throws, and that is the stop signal: it leaves nextfile empty and starts the fallback below.
    ''' Callers pass OpenFileDialog.FileName ByRef, so VB writes the result back into the dialog
    ''' when the method returns.
    ''' </summary>
    Private Sub FileGetPrevPic(ByVal filenameIn As String, _
                               ByRef nextfile As String)

        Dim c As Integer

        FilenamesLesen(OpenFileDialog.FileName)
        Try

            While Not Filenames(c) = filenameIn

                c += 1

            End While

            Try

                If c > 0 Then

                    nextfile = Filenames(c - 1)

                Else
                    ' The first file has nothing before it, so the same file is returned.
                    nextfile = Filenames(0)

                End If

            Catch ex As Exception

                nextfile = String.Empty

            End Try
        Catch ex As Exception

            nextfile = String.Empty

        End Try

        ' No exact match, for example when the file was renamed or removed. The loop stops at the
        ' first name not less than filenameIn, and the name before it is taken. Example: with
        ' Filenames a, c, e and filenameIn d, the loop stops at c = 2 and gives c. A name sorting
        ' before all of them stops at c = 0, so c - 1 throws and the first name is used.
        If nextfile = String.Empty Then

            c = 0

            'füllen

            Try

                While Filenames(c) < filenameIn

                    c += 1

                End While

                Try

                    nextfile = Filenames(c - 1)


                Catch ex As Exception

                    nextfile = Filenames(c)

                End Try

            Catch ex As Exception

                ' Every name sorts before filenameIn, so the loop ran past the end with c equal to
                ' the count, and the last name is taken. With an empty list c stays 0 and nextfile
                ' stays empty.
                If c > 0 Then

                    nextfile = Filenames(c - 1)

                End If

            End Try

        End If

        ' Last resort: the first name, or empty when Filenames holds nothing or cannot be read.
        If nextfile = String.Empty Then

            Try

                nextfile = Filenames(0)

            Catch ex As Exception

                nextfile = String.Empty

            End Try

        End If


    End Sub

    Private Sub MGetNextPic_Click(ByVal sender As System.Object, _
                                  ByVal e As System.EventArgs) _
                                  Handles BGetNextPic.Click, MGetNextPic.Click
        'Öffnet die Datei, die sich im OpenFileDialog Pfad alphabetisch als nächstes befindet

        Try

            ' While pictures come from files rather than the live webcam, stepping to another
            ' picture switches off CbGuideExact on the main form. Only the first form does this;
            ' the Kamera2Tag form leaves it alone.
            If MDslrExt.Checked Or MWebcamExt.Checked Or MBeobachten.Checked Then
                If Not Me.Tag = Kamera2Tag Then
                    Mainform.CbGuideExact.Checked = False
                End If
            End If

            ' The same property is both the input and the ByRef output, so after this call it
            ' names the newly chosen file, which OpenFile then loads. Any exception while stepping
            ' or opening is caught and ignored, and the current picture stays.
            FileGetNextPic(OpenFileDialog.FileName, _
                               OpenFileDialog.FileName)
            OpenFile(OpenFileDialog.FileName)

        Catch ex As Exception

        End Try

    End Sub

    Private Sub MGetPrevPic_Click(ByVal sender As System.Object, _
                                  ByVal e As System.EventArgs) _
                                  Handles BGetPrevPic.Click, MGetPrevPic.Click
        'Öffnet die Datei, die sich im OpenFileDialog Pfad alphabetisch als vorheriges befindet

        Try

            If MDslrExt.Checked Or MWebcamExt.Checked Or MBeobachten.Checked Then
                If Not Me.Tag = Kamera2Tag Then
                    Mainform.CbGuideExact.Checked = False
                End If
            End If

            ' Mirror of the next-picture step. At the first file it reopens that same file.
            FileGetPrevPic(OpenFileDialog.FileName, _
                               OpenFileDialog.FileName)
            OpenFile(OpenFileDialog.FileName)

        Catch ex As Exception

        End Try

    End Sub

    Private Sub MBeobachten_CheckedChanged(ByVal sender As System.Object, _
                                           ByVal e As System.EventArgs) _
                                           Handles MBeobachten.CheckedChanged

        ' Every change of watch mode clears CbGuideExact first.
        Mainform.CbGuideExact.Checked = False

        If MBeobachten.Checked Then

            If Not Me.Tag = Kamera2Tag Then
                ' Watch mode selects index 3 on the first form and 6 on the Kamera2Tag form;
                ' CbDslrUncheck relies on this split at 4.
                Mainform.CbDslr.SelectedIndex = 3
            Else
                Mainform.CbDslr.SelectedIndex = 6
            End If

            NPixel.Value = My.Settings.PixelKamera

            ' The dialog opens on the last watched folder, and a confirmed choice is saved back to
            ' My.Settings for next time.
            FolderBrowserDialog.SelectedPath = My.Settings.InitialdirectoryBMP
            If FolderBrowserDialog.ShowDialog = Windows.Forms.DialogResult.OK Then

                ' Events are disabled before Path changes and enabled again only after the modal
                ' message box closes. No file is opened while the old folder is still set or while
                ' the box is up.
                FileSystemWatcher.EnableRaisingEvents = False
                My.Settings.InitialdirectoryBMP = FolderBrowserDialog.SelectedPath
                FileSystemWatcher.Path = FolderBrowserDialog.SelectedPath

                MessageBox.Show(Mainform.ClLang.Text("BeobachteOrdner") + vbCrLf + vbCrLf + FolderBrowserDialog.SelectedPath, Mainform.ClLang.Text("Information"), System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Information)

                FormLog.AddLogLine(Mainform.ClLang.Text("Start"), sender)

                FileSystemWatcher.EnableRaisingEvents = True

            Else

                ' Cancel: unchecking re-raises this handler with the item unchecked, which also
                ' clears MFokushilfe and stops watching.
                MBeobachten.Checked = False
                CbDslrUncheck()
                FileSystemWatcher.EnableRaisingEvents = False

            End If

        Else

            CbDslrUncheck()
            MFokushilfe.Checked = False
            FileSystemWatcher.EnableRaisingEvents = False

        End If

    End Sub

    ''' <summary>
    ''' Resets Mainform.CbDslr to 0 once none of the three file modes is checked, but only when the
    ''' index belongs to this form: 4 and above for the Kamera2Tag form, below 4 for the first.
    ''' Example: the second form leaving DSLR mode at index 4 resets the index to 0. The first form
    ''' leaving a mode leaves the second form's index 4 in place.
    ''' </summary>
    Private Sub CbDslrUncheck()
        If Me.Tag = Kamera2Tag And Mainform.CbDslr.SelectedIndex >= 4 Then
            If MBeobachten.Checked = False And MDslrExt.Checked = False And MWebcamExt.Checked = False Then

                Mainform.CbDslr.SelectedIndex = 0

            End If
        End If

        If Me.Tag <> Kamera2Tag And Mainform.CbDslr.SelectedIndex < 4 Then
            If MBeobachten.Checked = False And MDslrExt.Checked = False And MWebcamExt.Checked = False Then

                Mainform.CbDslr.SelectedIndex = 0

            End If
        End If
    End Sub

    Private Sub FileSystemWatcher_Created(ByVal sender As Object, _
                                          ByVal e As System.IO.FileSystemEventArgs) _
                                          Handles FileSystemWatcher.Created, _
                                                  FileSystemWatcher.Changed

        ' PrecFile2 keeps the last name across calls, so consecutive events for the same file,
        ' such as Created followed by Changed while it is written, open it only once. A different
        ' file in between makes the same name count as new again.
        Static PrecFile2 As String = String.Empty
        Dim Changeinfo As String = CStr(e.ChangeType)
        Dim NewFile As String = GetLongPathname(e.FullPath)

        FileSystemWatcher.NotifyFilter = _
                System.IO.NotifyFilters.FileName Or System.IO.NotifyFilters.LastWrite


        If NewFile <> PrecFile2 Then

            ' Every new name stops TimerCanon. Only a name without an extension starts it again,
            ' and other extensions do nothing more.
            TimerCanon.Stop()

            ' The extension is lowered before comparing, so IMG.CR2 and img.cr2 both match.
            Select Case Path.GetExtension(e.FullPath).ToLower

                Case ".jpg", ".bmp", ".pef", ".crw", ".nef", _
                     ".cr2", ".tif", ".tiff"

                    RawRequested = True
                    FormLog.AddLogFilename(e.FullPath)

                    ' Keeps next/previous stepping anchored on the newest file, and gives OpenFile
                    ' its name for Speichern.
                    OpenFileDialog.FileName = NewFile

                    OpenFile(NewFile)

                    ' Exif data is read from the path as the watcher reported it, not from its
                    ' long-path form.
                    ExifUpdate(e.FullPath)

                Case ""

                    ' The timer was stopped just above, so this restarts its interval from zero.
                    TimerCanon.Start()


            End Select

        End If

        ' Updated even for ignored or repeated names.
        PrecFile2 = NewFile

    End Sub

    ''' <summary>
    ''' Starts dcraw on the RAW file where it lies. TempTiff is expected beside the source with the
    ''' same name and a .tiff extension, so shots\A.NEF gives shots\A.tiff. dcraw runs in the
    ''' background, and PrDcraw_Exited opens the result.
    ''' </summary>
    Private Sub RawDecode(ByVal rawfilename As Object)

        RawFile = CStr(rawfilename)
        TempTiff = System.IO.Path.GetDirectoryName(CStr(rawfilename)) + "\" _
                        + System.IO.Path.GetFileNameWithoutExtension(CStr(rawfilename)) _
                        + ".tiff"


        ' Dcraw Process initialisieren
        PrDcraw.StartInfo.FileName = Mainform.FokuspokusDirectory & "\dcraw.exe"
        PrDcraw.StartInfo.Arguments = (My.Settings.Dcraw & " " & """") + rawfilename
        PrDcraw.StartInfo.WorkingDirectory = FileIO.SpecialDirectories.Temp

        ' Without this the Exited event that PrDcraw_Exited handles is not raised.
        PrDcraw.EnableRaisingEvents = True

        Try
            PrDcraw.Start()
            Me.Text = MeText + " - " + Mainform.ClLang.Text("BildDekodieren")

        Catch ex As Exception

            MessageBox.Show(Mainform.ClLang.Text("ProblemDcraw") + vbCrLf + _
                            PrDcraw.StartInfo.FileName + " / " + _
                                PrDcraw.StartInfo.Arguments, _
                                Mainform.ClLang.Text("ProblemRaw"), _
                                System.Windows.Forms.MessageBoxButtons.OK, _
                                System.Windows.Forms.MessageBoxIcon.Exclamation)
            MessageBox.Show(ex.ToString, "RAW Decode Problem")
        End Try

    End Sub

    ''' <summary>
    ''' Copies the RAW file into Mainform.FokuspokusTemp and runs dcraw on that copy under its short
    ''' name, so dcraw writes its TIFF into the temp folder. Like RawDecode, it only starts dcraw;
    ''' PrDcraw_Exited opens TempTiff.
    ''' </summary>
    Private Sub RawOpen(ByVal rawfilename As Object)

        Dim c, m As Integer
        Dim KopierFehler As Exception
        Dim TempFile As String

        RawFile = CStr(rawfilename)

        TempFile = Mainform.FokuspokusTemp & "\" + GetShortPathname(CStr(rawfilename))

        TempFile = Mainform.FokuspokusTemp & "\" & Path.GetFileName(CStr(rawfilename))

        TempTiff = Mainform.FokuspokusTemp & "\" _
                        + System.IO.Path.GetFileNameWithoutExtension(CStr(rawfilename)) _
                        + ".tiff"

        ' Copy retries. Each failure, for example a file still locked, sleeps
        ' IDS_CAP_STAT_LIVE_MODE ms, the same amount the counter steps, so the waiting adds up to
        ' about m = 20000 ms. When every attempt fails, the method still goes on to start dcraw.
        m = 20000

        For c = 0 To m Step IDS_CAP_STAT_LIVE_MODE

            Try

                System.IO.File.Copy(CStr(rawfilename), TempFile, True)

            Catch ex As Exception

                KopierFehler = ex

                Sleep(IDS_CAP_STAT_LIVE_MODE)

                Continue For

            End Try

            ' Reached only after a successful copy.
            Exit For

        Next

        ' Dcraw Process initialisieren
        PrDcraw.StartInfo.FileName = Mainform.FokuspokusDirectory & "\dcraw.exe"

        TempFile = GetShortPathname(TempFile)
        ' TempTiff must match the name dcraw gives its output: the input name with its extension
        ' replaced. Len - 3 drops a three-character extension and keeps the dot, so "IMG_00~1.CR2"
        ' becomes "IMG_00~1.tiff".
        TempTiff = Mid(TempFile, 1, Len(TempFile) - 3) & "tiff"

        PrDcraw.StartInfo.Arguments = My.Settings.Dcraw & " " & """" + TempFile + """"

        PrDcraw.StartInfo.WorkingDirectory = FileIO.SpecialDirectories.Temp

        PrDcraw.EnableRaisingEvents = True

        Try

            PrDcraw.Start()
            Me.Text = MeText + " - " + Mainform.ClLang.Text("BildOeffnen")

        Catch ex As Exception

            MessageBox.Show(Mainform.ClLang.Text("ProblemDcraw") + vbCrLf + _
                           PrDcraw.StartInfo.FileName, _
                           Mainform.ClLang.Text("ProblemRaw"), _
                           System.Windows.Forms.MessageBoxButtons.OK, _
                           System.Windows.Forms.MessageBoxIcon.Exclamation)

        End Try

    End Sub

    ''' <summary>
    ''' Runs when dcraw ends and opens its TIFF. Afterwards the title, OpenFileDialog.FileName and
    ''' Currentfile name the RAW file, not the TIFF, so next and previous stepping continues from
    ''' the RAW source. Any failure, such as a missing TIFF, shows one error message.
    ''' </summary>
    Private Sub PrDcraw_Exited(ByVal sender As System.Object, _
                               ByVal e As System.EventArgs) Handles PrDcraw.Exited

        Try

            OpenFile(TempTiff)

            Me.Text = MeText + " " + Path.GetFileName(RawFile)
            OpenFileDialog.FileName = RawFile
            Currentfile = RawFile
            MDeleteImage.Enabled = True
            ExifTool()

        Catch ex As Exception

            MessageBox.Show(Mainform.ClLang.Text("ProblemRawKonvertierung1"), _
                        Mainform.ClLang.Text("Fehler"), _
                        System.Windows.Forms.MessageBoxButtons.OK, _
                        System.Windows.Forms.MessageBoxIcon.Error)

            Exit Sub

        End Try

    End Sub

    Private Sub MBeobachten_Click(ByVal sender As System.Object, _
                                  ByVal e As System.EventArgs) _
                                  Handles MBeobachten.Click

        ' Live webcam and folder watching exclude each other: choosing watch mode switches the
        ' webcam off.
        If MWebcam.Checked Then

            MWebcam.Checked = False

        End If

    End Sub

    ''' <summary>
    ''' Works on a picture already shown, in this order: optional dark-frame subtraction, AutoGuide,
    ''' then the background estimate. Subtraction needs MDunkelbildabzugAktiv checked and either
    ''' CbLzb checked or the live webcam off.
    ''' </summary>
    Private Sub PicProcess(ByVal Display As Bitmap, _
                           ByVal Dark As Bitmap)

        If (Mainform.CbLzb.Checked Or MWebcam.Checked = False) AndAlso MDunkelbildabzugAktiv.Checked = True Then

            Dim CursorOld As Windows.Forms.Cursor = Cursor

            Cursor = Cursors.AppStarting

            If Not Display Is Nothing And Not Dark Is Nothing Then
                If Display.Size = Dark.Size Then

                    ' The subtraction edits PbWebcam.Image in place; Invalidate makes the box
                    ' repaint with the changed pixels.
                    DunkelbildAbzug(PbWebcam.Image, Dark)
                    PbWebcam.Invalidate()

                Else

                    MessageBox.Show(Mainform.ClLang.Text("DunkelbildFormat"), _
                        Mainform.ClLang.Text("Fehler"), _
                        System.Windows.Forms.MessageBoxButtons.OK, _
                        System.Windows.Forms.MessageBoxIcon.Error)

                    ' A size mismatch turns the option off, so the error is shown once instead of
                    ' for every following picture.
                    MDunkelbildabzugAktiv.Checked = False

                End If
            End If
            Cursor = CursorOld

        End If

        ' AutoGuide is skipped only while a DSLR series runs, which the start button shows by its
        ' Stopp text, with CbDslrRausch checked and NDslrTime at least 5. With the live webcam on,
        ' it always runs.
        If Not (Mainform.BDslrSerieStart.Text = Mainform.ClLang.Text("Stopp") And _
           Mainform.CbDslrRausch.Checked And _
           Mainform.NDslrTime.Value >= 5) Or MWebcam.Checked Then

            Dim DelayTime As Integer = CInt(Mainform.NDslrTime.Value)

            AutoGuide(Display)

        End If

        ' Runs for every picture; BildAnalyse checks its own conditions.
        BildAnalyse(Display)

    End Sub

    ''' <summary>
    ''' Subtracts Dark from Display channel by channel, clamping at 0, then brightens the remainder.
    ''' Nothing changes unless both are non-null and the same size. The two paths give different
    ''' results for the same input. When both bitmaps are 24bpp RGB, raw bytes go through a curve;
    ''' any other format pair uses GetPixel and SetPixel and doubles the difference.
    ''' </summary>
    Private Sub DunkelbildAbzug(ByVal Display As Bitmap, _
                            ByVal Dark As Bitmap)

        If Not Display Is Nothing And Not Dark Is Nothing Then

            If Display.Size = Dark.Size Then

                If Display.PixelFormat = Dark.PixelFormat And _
                    Display.PixelFormat = PixelFormat.Format24bppRgb Then

                    Dim width As Integer
                    Dim height As Integer
                    Dim x As Integer
                    Dim y As Integer

                    Dim BytePixelRect As Rectangle = New Rectangle(0, 0, Display.Width, Display.Height)

                    Dim bmdDisplay As BitmapData = Display.LockBits( _
                            BytePixelRect, ImageLockMode.ReadWrite, Display.PixelFormat)

                    ' Rows are padded to Stride bytes. Dark has the same size and format, so
                    ' the same Stride.
                    Dim total As Integer = bmdDisplay.Stride * Display.Height

                    Dim p1 As IntPtr = bmdDisplay.Scan0

                    ' Both bitmaps are copied into managed arrays, and only Display's array is
                    ' edited and copied back.
                    Dim PixelsDisplay(total - 1) As Byte

                    System.Runtime.InteropServices.Marshal.Copy(p1, PixelsDisplay, 0, total)

                    Dim bmd As BitmapData = Dark.LockBits( _
                        BytePixelRect, ImageLockMode.ReadOnly, Dark.PixelFormat)

                    Dim p As IntPtr = bmd.Scan0

                    Dim pixels(total - 1) As Byte

                    System.Runtime.InteropServices.Marshal.Copy(p, pixels, 0, total)

                    Dim t As Integer
                    Dim DarkPixel As Integer
                    Dim n As Integer
                    Dim LookupTable(255) As Byte

                    For n = 0 To 255

                        ' The curve 2n - n²/255 maps 0 to 0 and 255 to 255 and lifts the middle:
                        ' 128 gives 191.75, stored as 192 because the Double is rounded on
                        ' conversion to Byte.
                        LookupTable(n) = (2 * n - n * n / 255)

                    Next

                    width = Display.Width
                    height = Display.Height - 1
                    x = width - 1

                    For y = 0 To height

                        For t = 0 To x

                            ' The offset of the blue byte of pixel (t, y), the same in both
                            ' arrays; +1 and +2 are green and red.
                            DarkPixel = ArrayPointer(t, y, 0, bmdDisplay.Stride)

                            n = PixelsDisplay(DarkPixel)
                            ' Only the lower clamp can act, since a byte minus a byte is at most
                            ' 255. Example: display 100 and dark 20 give 80, and LookupTable(80) =
                            ' 160 - 25.1, stored as 135.
                            n = _
                                Math.Min(Math.Max(n - pixels(DarkPixel), 0), 255)

                            PixelsDisplay(DarkPixel) = LookupTable(n)

                            n = PixelsDisplay(DarkPixel + 1)
                            n = _
                                Math.Min(Math.Max(n - pixels(DarkPixel + 1), 0), 255)

                            PixelsDisplay(DarkPixel + 1) = LookupTable(n)

                            n = PixelsDisplay(DarkPixel + 2)
                            n = _
                                Math.Min(Math.Max(n - pixels(DarkPixel + 2), 0), 255)

                            PixelsDisplay(DarkPixel + 2) = LookupTable(n)

                        Next

                    Next

                    ' Copying back before UnlockBits is what makes the change appear in Display.
                    Marshal.Copy(PixelsDisplay, 0, p1, total)

                    Display.UnlockBits(bmdDisplay)
                    Dark.UnlockBits(bmd)

                Else

                    Dim xb As Integer
                    Dim yb As Integer
                    Dim maxxb As Integer
                    Dim maxyb As Integer
                    Dim DisplayPixel As Color
                    Dim DarkPixel As Color

                    Dim DisplayR As Integer
                    Dim DisplayG As Integer
                    Dim DisplayB As Integer

                    maxxb = Display.Width - 1
                    maxyb = Display.Height - 1

                    ' Per-pixel path: the difference times 2, clamped to 0..255. Display 100 and
                    ' dark 20 give 160 here, where the 24bpp path gives 135.
                    For xb = 0 To maxxb
                        For yb = 0 To maxyb

                            DisplayPixel = Display.GetPixel(xb, yb)
                            DarkPixel = Dark.GetPixel(xb, yb)

                            DisplayR = DisplayPixel.R
                            DisplayR -= DarkPixel.R

                            DisplayG = DisplayPixel.G
                            DisplayG -= DarkPixel.G

                            DisplayB = DisplayPixel.B
                            DisplayB -= DarkPixel.B

                            DisplayR = Math.Min(Math.Max(DisplayR * 2, 0), 255)
                            DisplayG = Math.Min(Math.Max(DisplayG * 2, 0), 255)
                            DisplayB = Math.Min(Math.Max(DisplayB * 2, 0), 255)

                            Display.SetPixel(xb, yb, Color.FromArgb(DisplayR, DisplayG, DisplayB))

                        Next
                    Next

                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Byte offset of channel c of pixel (x, y) in a locked buffer with 3 bytes per pixel. Example:
    ''' x = 2, y = 1, stride 12, c = 0 gives 12 + 6 = 18.
    ''' </summary>
    Private Function ArrayPointer(ByVal x As Integer, ByVal y As Integer, ByVal c As Byte, ByVal stride As Integer)

        'c      0=Blue, 1=Green, 2=Red, 4Byte=Blue, 1=Green, 2=Red, 4Byte=Blue, .... "Zeilen"

        ArrayPointer = y * stride + 3 * x + c

    End Function

    ''' <summary>
    ''' Estimates the background brightness from 1101 random samples. The HSL brightness of each
    ''' sample is scaled to 0..255 and the samples are sorted. The mean of the lowest 1000 is shown,
    ''' so the 101 brightest samples, such as bright spots, do not raise it. The label is hidden
    ''' while the live webcam runs without CbLzb.
    ''' </summary>
    Private Sub BildAnalyse(ByVal Img As Bitmap)

        If MWebcam.Checked = False Or Mainform.CbLzb.Checked = True Then

            If Not Img Is Nothing Then
                Dim n As Integer
                Dim z As Integer
                Dim values(1100) As Single
                Dim summ As Double

                For n = 0 To 1100

                    ' Rnd lies in [0, 1), so after CInt rounding x runs from 1 to Width - 1 and y
                    ' from 1 to Height - 1, and column 0 and row 0 are never sampled.
                    z = CInt(1 + Rnd() * (Img.Width - 2))
                    Dim w As Integer = CInt(1 + Rnd() * (Img.Height - 2))

                    values(n) = Img.GetPixel(z, w).GetBrightness * 255

                Next

                Array.Sort(values)

                For n = 0 To 999

                    summ += values(n)

                Next

                ' The mean of the lowest 1000 samples, shown without decimals.
                TssHintergrund.Text = Mainform.ClLang.Text("Hintergrund") + " " + (summ / 1000).ToString("#")
                TssHintergrund.Visible = True

            End If

        Else

            TssHintergrund.Visible = False

        End If

    End Sub

    ''' <summary>
    ''' Checking starts the program in My.Settings.ProgDslr and watches My.Settings.DslrOrdner for
    ''' its pictures. Unchecking stops watching and asks the program to close. The missing-folder
    ''' and start-failure paths uncheck the item again, which re-enters this handler's unchecked
    ''' branch.
    ''' </summary>
    Private Sub MDslrExt_CheckedChanged(ByVal sender As System.Object, _
                                        ByVal e As System.EventArgs) _
                                        Handles MDslrExt.CheckedChanged

        If MDslrExt.Checked Then

            If Not Me.Tag = Kamera2Tag Then
                ' DSLR mode is index 1 on the first form and 4 on the Kamera2Tag form.
                Mainform.CbDslr.SelectedIndex = 1
            Else
                Mainform.CbDslr.SelectedIndex = 4
            End If

            ' Unchecking MWebcamExt runs its unchecked branch, which turns watching off. That
            ' happens before this method sets the new path and enables events, so the DSLR folder
            ' is what ends up watched.
            MWebcam.Checked = False
            MWebcamExt.Checked = False
            NPixel.Value = My.Settings.PixelDslr
            BWebcam.Enabled = False
            Mainform.NGuideNumPicsCheck()

            PrDslr.StartInfo.FileName = My.Settings.ProgDslr
            PrDslr.StartInfo.WorkingDirectory = System.IO.Path.GetDirectoryName(My.Settings.ProgDslr)

            Try

                If My.Settings.DslrOrdner <> String.Empty Then

                    If IO.Directory.Exists(My.Settings.DslrOrdner) Then

                        FileSystemWatcher.EnableRaisingEvents = False
                        FileSystemWatcher.Path = My.Settings.DslrOrdner
                        FileSystemWatcher.EnableRaisingEvents = True

                    Else

                        MessageBox.Show(Mainform.ClLang.Text("ProblemDslrBeobachten") + vbCrLf + My.Settings.DslrOrdner, Mainform.ClLang.Text("Fehler"), System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error)

                        'blockieren!!!!!!
                        MDslrExt.Checked = False
                        CbDslrUncheck()
                        Exit Sub

                    End If

                Else

                    MessageBox.Show(Mainform.ClLang.Text("MsgDslrOrdnerFehlt"), Mainform.ClLang.Text("Fehler"), System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error)

                    Exit Sub

                End If

                ' The program starts only after the watch is in place, so its first picture
                ' arrives while the folder is already watched.
                PrDslr.Start()

            Catch ex As Exception

                MessageBox.Show(Mainform.ClLang.Text("ProblemDslr") + vbCrLf + _
                    PrDslr.StartInfo.FileName, _
                    Mainform.ClLang.Text("Fehler"), _
                    System.Windows.Forms.MessageBoxButtons.OK, _
                    System.Windows.Forms.MessageBoxIcon.Error)

                MDslrExt.Checked = False
                CbDslrUncheck()
                Exit Sub
            End Try

        Else
            'UncheckedStatus

            MFokushilfe.Checked = False
            BWebcam.Enabled = True

            CbDslrUncheck()

            ' Watching stops also when the program never started, where HasExited throws.
            If My.Settings.DslrOrdner <> String.Empty Then

                FileSystemWatcher.EnableRaisingEvents = False

            End If

            Try
                If PrDslr.HasExited = False Then

                    ' CloseMainWindow asks the program to close its window; it does not kill the
                    ' process.
                    PrDslr.CloseMainWindow()

                End If

            Catch ex As Exception

            End Try

        End If

    End Sub

    ''' <summary>
    ''' The external camera program (ProgWebcam) saves its pictures in Webcamordner, which is
    ''' watched as in MDslrExt_CheckedChanged.
    ''' </summary>
    Private Sub MWebcamExt_CheckedChanged(ByVal sender As System.Object, _
                                          ByVal e As System.EventArgs) _
                                          Handles MWebcamExt.CheckedChanged

        If MWebcamExt.Checked Then

            If Not Me.Tag = Kamera2Tag Then
                ' External camera mode selects index 2 on the main form and 5 on the second camera
                ' form.
                Mainform.CbDslr.SelectedIndex = 2
            Else
                Mainform.CbDslr.SelectedIndex = 5
            End If

            ' MDslrExt is unchecked before the watch path is set, so its unchecked branch cannot
            ' switch off the watch started here.
            MWebcam.Checked = False
            MDslrExt.Checked = False
            NPixel.Value = My.Settings.PixelKamera
            BWebcam.Enabled = False
            Mainform.NGuideNumPicsCheck()

            Try

                ' These assignments sit inside Try, so a ProgWebcam path that GetDirectoryName
                ' rejects also ends in the error branch.
                PrWebcam.StartInfo.FileName = My.Settings.ProgWebcam
                PrWebcam.StartInfo.WorkingDirectory = System.IO.Path.GetDirectoryName(My.Settings.ProgWebcam)

                If IO.Directory.Exists(My.Settings.Webcamordner) Then

                    FileSystemWatcher.EnableRaisingEvents = False
                    FileSystemWatcher.Path = My.Settings.Webcamordner
                    FileSystemWatcher.EnableRaisingEvents = True

                Else

                    MessageBox.Show(Mainform.ClLang.Text("ProblemKameraBeobachten") + vbCrLf + My.Settings.Webcamordner, Mainform.ClLang.Text("Fehler"), System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error)

                    MWebcamExt.Checked = False
                    CbDslrUncheck()
                    Exit Sub

                End If

                PrWebcam.Start()

            Catch ex As Exception

                MessageBox.Show(Mainform.ClLang.Text("ProblemKamera") + vbCrLf + _
                    PrWebcam.StartInfo.FileName, _
                    Mainform.ClLang.Text("Fehler"), _
                    System.Windows.Forms.MessageBoxButtons.OK, _
                    System.Windows.Forms.MessageBoxIcon.Error)

                MWebcamExt.Checked = False
                CbDslrUncheck()
                Exit Sub
            End Try

        Else

            MFokushilfe.Checked = False
            BWebcam.Enabled = True

            CbDslrUncheck()
            FileSystemWatcher.EnableRaisingEvents = False

            Try
                ' HasExited throws if the program was never started; the empty Catch covers that.
                If PrWebcam.HasExited = False Then PrWebcam.CloseMainWindow()
            Catch ex As Exception
            End Try

        End If

    End Sub

    ''' <summary>
    ''' When the external program ends, its mode is switched off, so watching stops.
    ''' </summary>
    Private Sub PrDslr_Exited(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrDslr.Exited
        MDslrExt.Checked = False
    End Sub
    ''' <summary>
    ''' Same for the camera program: unchecking MWebcamExt runs its unchecked branch, which stops
    ''' watching and enables BWebcam again.
    ''' </summary>
    Private Sub PrWebcam_Exited(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrWebcam.Exited
        MWebcamExt.Checked = False
    End Sub

End Class
