' Drives a webcam through Video for Windows capture messages for three jobs: recording AVI
' sequences, timing long-exposure cycles on a switched output line, and finding a star near a
' given position for focusing and guiding. Recording builds a unique file name, sets the capture
' parameters and starts the sequence, and the two stop routines end it. The exposure cycle is a
' chain of four timers sharing LzbCountdown: TimerLzbBel switches the output on and starts
' TimerLzbPulse, the pulse tick grabs and shows a frame, then either restarts TimerLzbBel at once
' or goes through TimerLzbWait first, while TimerLzbCountdown updates the label. FindStar fills
' the shared Lum array, which its Lum-based SubPixelStar overload then reads, so that overload
' must run only after FindStar.
Imports System.Math
Imports System.Runtime.InteropServices

Partial Public Class FormWebcam
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Compared with Me.Tag in AutoGuide; exact guiding runs only on forms whose Tag differs from
    ''' this text.
    ''' </summary>
    Private Const Kamera2Tag As String = "Kamera 2"

#Region "Videoaufnahme"

    Private Sub VRecVidStartSingle()
        'Videoaufnahme eines Einzelframe starten
        Dim Video As CAPTUREPARMS
        Dim NrSuffix As Integer
        'Neuen Videodatei-Name erzeugen
        VRecFrame = 0
        VrecFrameNok = 0
        VRecFramePlan = Mainform.NVRecNrFrame.Value
        VRecNrVid += 1
        VrecVidEnable(False)
        Try
            ' NrSuffix starts at 0, so candidates are folder\name0.avi, folder\name1.avi and so on
            ' until one does not exist; an exception ends the loop with the last candidate kept.
            Do
                VRecDirName = Mainform.TbVrecFolder.Text & "\" & Mainform.TbVrecName.Text & NrSuffix.ToString & ".avi"
                NrSuffix += 1
            Loop While IO.File.Exists(VRecDirName)
        Catch ex As Exception
        End Try
        PWebcam.Visible = False
        FormFadenkreuzShow()

        Mainform.BVRecVidStart.Text = Mainform.ClLang.Text("Stopp")
        Mainform.BVRecVidStart.Refresh()
        Video = New CAPTUREPARMS
        ' A zero result raises an error, so the rest of the setup is skipped while the button
        ' already reads "Stopp".
        If SendMessage(CInt(VideoHandle), WM_CAP_GET_SEQUENCE_SETUP, Len(Video), Video) = 0 Then
            Err.Raise(-1, "EDWBCStream", "Impossible to get sequence setup.")
        End If
        If Fps > 0 Then
            FormLog.AddLogFilename(VRecDirName)
            ' Frame period in microseconds, for example 25 fps gives 1000000 / 25 = 40000.
            Video.dwRequestMicroSecPerFrame = 1000000 / Fps
            Video.wPercentDropForError = 50
            Video.fYield = True
            Video.fCaptureAudio = False
            Video.fAbortLeftMouse = False
            Video.fAbortRightMouse = False
            Video.fLimitEnabled = False
            ' Sequence parameters are sent first, then preview, then the target file, and only
            ' then WM_CAP_SEQUENCE starts writing, so the file and timing are in place when
            ' capture begins.
            SendMessage(CInt(VideoHandle), WM_CAP_SET_SEQUENCE_SETUP, Len(Video), Video)
            SendMessage(VideoHandle, WM_CAP_SET_PREVIEW, 1, 0)
            SendMessageO(CInt(VideoHandle), WM_CAP_FILE_SET_CAPTURE_FILE, 0, VRecDirName)
            SendMessageO(CInt(VideoHandle), WM_CAP_SEQUENCE, 0, 0)
            ' CaptureAktiv and TimerCapture are set only on the success path; the Fps = 0 path
            ' never sets them.
            CaptureAktiv = True
            TimerCapture.Start()
        Else
            MessageBox.Show(Mainform.ClLang.Text("VerbindungWebcamProblem"), Mainform.ClLang.Text("Fehler"), MessageBoxButtons.OK, MessageBoxIcon.Error)
            VRecVidStopAll()
        End If
    End Sub

    ''' <summary>
    ''' Clears only the frame plan and CaptureAktiv; unlike VRecVidStopAll it keeps VRecNrVidPlan
    ''' and the button text.
    ''' </summary>
    Public Sub VRecVidStop()
        'Videoaufnahme stoppen
        VRecFramePlan = 0
        SendMessageO(CInt(VideoHandle), WM_CAP_STOP, 0, 0)
        SendMessage(VideoHandle, WM_CAP_SET_PREVIEW, False, 0)
        CaptureAktiv = False
    End Sub

    ''' <summary>
    ''' Does nothing while CaptureCheck is set; otherwise clears both frame and video plans and
    ''' resets the button, but leaves CaptureAktiv as it is.
    ''' </summary>
    Public Sub VRecVidStopAll()
        'Videoaufnahme stoppen
        If Not CaptureCheck Then
            VRecFramePlan = 0
            VRecNrVidPlan = 0
            SendMessageO(CInt(VideoHandle), WM_CAP_STOP, 0, 0)
            SendMessage(VideoHandle, WM_CAP_SET_PREVIEW, False, 0)
            Mainform.BVRecVidStart.Text = Mainform.ClLang.Text("Start")
            Mainform.BVRecVidStart.Refresh()
        End If
    End Sub
#End Region

#Region "Diaprojektion"
    Private Sub TimerDiaNavigation_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerDiaNavigation.Tick
        ' Stopping in its own tick makes this timer fire once per start.
        TimerDiaNavigation.Stop()
    End Sub
#End Region

#Region "Dunkelbildabzug"
    ''' <summary>
    ''' Runs on CheckedChanged: checking applies PicProcess with BmpDark to the shown image,
    ''' unchecking puts back BmpDisplay, the last unprocessed frame.
    ''' </summary>
    Private Sub MDunkelbildabzugAktiv_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MDunkelbildabzugAktiv.CheckedChanged
        If MDunkelbildabzugAktiv.Checked Then
            PicProcess(PbWebcam.Image, BmpDark)
            BDark.Checked = True
        Else
            PbWebcam.Image = BmpDisplay
            BdarkEnable(False)
            BDark.Checked = False
        End If
    End Sub
#End Region

#Region "LZB-Steuerung"
    ''' <summary>
    ''' End of the TimerLzbBel period: the pulse timer is restarted from zero and the output line
    ''' switched on, so the pulse tick follows one pulse interval later.
    ''' </summary>
    Private Sub TimerLzbBel_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles TimerLzbBel.Tick
        TimerLzbBel.Stop()
        TimerLzbPulse.Stop()
        TimerLzbPulse.Start()
        Mainform.SwitchOn(My.Settings.PortAdrLzb, My.Settings.PinLzb, My.Settings.PortLzb, My.Settings.ComLzbExp)
    End Sub

    Private Sub TimerLzbPulse_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles TimerLzbPulse.Tick
        TimerLzbPulse.Stop()
        ' Frame processing runs only when TimerLzbBel is not running, which holds after a normal
        ' TimerLzbBel tick because that tick stops it.
        If Not TimerLzbBel.Enabled Then
            Try
                Dim Captured = CapturePicture(VideoHandle)
                Dim Bmp24 = New Bitmap(Captured)
                Captured.Dispose()
                ' With WcRaw above zero the frame is treated as raw sensor data and converted to
                ' RGB by ClBmpEd, with WcRaw passed to the conversion.
                If My.Settings.WcRaw > 0 Then
                    Bmp24 = Mainform.ClBmpEd.Bmp2RGB24(Bmp24)
                    Mainform.ClBmpEd.PutBmp(Bmp24)
                    Mainform.ClBmpEd.Cfa2Rgb24P(My.Settings.WcRaw)
                    Bmp24 = Mainform.ClBmpEd.GetBmp24RGB(False)
                End If
                If MWebcam.Checked Then
                    PbWebcam.Image = Bmp24
                    CapSaveFile()
                End If
                ' BmpDisplay is updated even when MWebcam is unchecked; if capture or conversion
                ' throws, the earlier BmpDisplay stays.
                BmpDisplay = Mainform.ClBmpEd.Bmp2RGB24(Bmp24)
                BdarkEnable(True)
            Catch ex As Exception
            End Try

            If MWebcam.Checked Then
                PbWebcam.Image = BmpDisplay
                PicProcess(PbWebcam.Image, BmpDark)
            End If
        End If
        ' One more frame is grabbed and disposed unused when TimerLzbBel runs or dark subtraction
        ' is on.
        If TimerLzbBel.Enabled Or MDunkelbildabzugAktiv.Checked Then
            Try
                Dim Bmp24 As Bitmap = DirectCast(CapturePicture(VideoHandle), Bitmap)
                Bmp24.Dispose()
            Catch ex As Exception
            End Try
        End If

        ' Any one of these conditions restarts the exposure at once; only with a nonzero LzbWait,
        ' guiding running with exact mode and NLzbTime above 5 does the cycle pause first.
        If My.Settings.LzbWait = 0 Or TimerLzbBel.Enabled Or Not Mainform.TimerGuide.Enabled Or Not Mainform.CbGuideExact.Checked Or Mainform.NLzbTime.Value <= 5 Then
            TimerLzbBel.Stop()
            Mainform.SwitchOff(My.Settings.PortAdrLzb, My.Settings.PinLzb, My.Settings.PortLzb, My.Settings.ComLzbExp)
            TimerLzbBel.Start()

            LzbCountdown = Mainform.NLzbTime.Value
            TimerLzbCountdown.Stop()
            ' The countdown steps at most once per second, or once per TimerLzbBel period if that
            ' is shorter.
            TimerLzbCountdown.Interval = Min(1000, TimerLzbBel.Interval)
            If Not Mainform.TimerDslrCountDown.Enabled Then Mainform.LLzbCountdown.Text = LzbCountdown.ToString(Mask1D)
            TimerLzbCountdown.Start()
        Else
            ' Pause length in ms, with NLzbTime capped at 10: LzbWait 2 and NLzbTime 8 give
            ' 1000*2*8/10 = 1600, NLzbTime 20 gives 2000.
            TimerLzbWait.Interval = 1000 * My.Settings.LzbWait * Min(Mainform.NLzbTime.Value, 10) / 10
            If Mainform.BVrecPicStart.Text = Mainform.ClLang.Text("Start") Then
                TimerLzbWait.Interval = 100
            End If
            ' In this branch TimerGuide is always enabled, so the guide interval is always added
            ' to the pause.
            If Mainform.TimerGuide.Enabled Then TimerLzbWait.Interval += Mainform.TimerGuide.Interval
            TimerLzbWait.Stop()
            TimerLzbWait.Start()
            Mainform.SwitchOn(My.Settings.PortAdrLzb, My.Settings.PinLzb, My.Settings.PortLzb, My.Settings.ComLzbExp)
            If Not Mainform.TimerDslrCountDown.Enabled Then Mainform.LLzbCountdown.Text = Mainform.ClLang.Text("Pause")
            Starttime = DateTime.Now
        End If
    End Sub

    ''' <summary>
    ''' LzbCountdown falls by the tick interval in seconds, e.g. 8 falls to 7 per 1000 ms tick, is
    ''' clamped at 0, and the timer stops at 0.
    ''' </summary>
    Private Sub TimerLzbCountdown_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles TimerLzbCountdown.Tick
        LzbCountdown = Max(LzbCountdown - TimerLzbCountdown.Interval / 1000, 0)
        If LzbCountdown = 0 Then TimerLzbCountdown.Stop()
        If Not TimerLzbWait.Enabled AndAlso Not Mainform.TimerDslrCountDown.Enabled Then Mainform.LLzbCountdown.Text = LzbCountdown.ToString(Mask1D)
    End Sub

    ''' <summary>
    ''' One-shot end of the pause: does what the immediate branch of the pulse tick does, with one
    ''' unused frame grabbed and disposed before the output is switched off and TimerLzbBel
    ''' restarted.
    ''' </summary>
    Private Sub TimerLzbWait_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles TimerLzbWait.Tick
        TimerLzbWait.Stop()
        LzbCountdown = Mainform.NLzbTime.Value
        TimerLzbCountdown.Stop()
        TimerLzbCountdown.Interval = Min(1000, TimerLzbBel.Interval)
        If Not Mainform.TimerDslrCountDown.Enabled Then Mainform.LLzbCountdown.Text = LzbCountdown.ToString(Mask1D)
        TimerLzbCountdown.Start()
        Try
            Dim Bmp24 As Bitmap = DirectCast(CapturePicture(VideoHandle), Bitmap)
            Bmp24.Dispose()
        Catch ex As Exception
        End Try
        Mainform.SwitchOff(My.Settings.PortAdrLzb, My.Settings.PinLzb, My.Settings.PortLzb, My.Settings.ComLzbExp)
        TimerLzbBel.Stop()
        TimerLzbBel.Start()
    End Sub
#End Region

#Region "Fokushilfe"
    ''' <summary>
    ''' Scans a square of half-width xs around (xm, ym) for the position with the largest
    ''' cross-shaped brightness sum, rejects weak or edge hits, refines to sub-pixel and averages
    ''' over time; the result is returned in xmax, ymax, where (0, 0) means no star.
    ''' </summary>
    Public Sub FindStar(ByVal img As Bitmap, ByVal xm As Integer, ByVal ym As Integer, ByRef xmax As Double, ByRef ymax As Double)
        Dim P, T As Single
        Dim XS As Integer
        Dim S2 As SubPix
        Dim Px, Py, i, j, x, y, dx, dy As Integer
        Dim C1, Z1, C2 As Integer
        Dim k, E1, E2 As Single
        Dim Lm, Lz, Ev As Double
        FormTecInfo.TimeStart()
        Try
            If (img IsNot Nothing) And (xm > 0) And (ym > 0) Then
                xs = ArcSec2Pixel(Mainform.NGuideRadius.Value)
                Lm = 0
                k = 1
                E1 = 2.9411764
                E2 = 2
                ' The scan area is kept 5 pixels inside the image; dx, dy map image coordinates to
                ' Lum indices, index 0 being xm - xs - 5.
                Px = Max(5, xm - xs)
                Py = Max(5, ym - xs)
                i = Min(img.Width - 1 - 5, xm + xs)
                j = Min(img.Height - 1 - 5, ym + xs)
                dx = xm - xs - 5
                dy = ym - xs - 5
                xmax = 0
                ymax = 0
                E2 = 0.5
                ' Lum spans 2*xs + 12 cells per axis, covering the scan area plus the 5-pixel arms
                ' of the cross, and is reallocated only when xs changes.
                If (Lum.GetUpperBound(0) <> 2 * xs + 10 + 1) Or (Lum.GetUpperBound(1) <> 2 * xs + 10 + 1) Then
                    ReDim Lum(2 * xs + 10 + 1, 2 * xs + 10 + 1)
                End If
                x = 0
                y = 0
                For C1 = 0 To Lum.GetUpperBound(0)
                    For Z1 = 0 To Lum.GetUpperBound(1)
                        x = C1 + dx
                        y = Z1 + dy
                        ' Cells that fall outside the image are not written and keep values from
                        ' earlier calls.
                        If (x >= 0) And (x <= img.Width - 1) And (y >= 0) And (y <= img.Height - 1) Then
                            Lum(C1, Z1) = img.GetPixel(x, y).GetBrightness()
                        End If
                    Next
                Next
                For Z1 = Py To j
                    ev = 0
                    lz = 0
                    For C1 = Px - 5 To Px + 5
                        t = Lum(C1 - dx, Z1 - dy)
                        ev += Lum(C1 - dx, Z1 - dy)
                    Next
                    lz = ev
                    ' The score is an 11-pixel horizontal sum plus an 11-pixel vertical sum, so
                    ' the centre pixel counts twice.
                    For C2 = Z1 - 5 To Z1 + 5
                        lz += Lum(Px - dx, C2 - dy)
                    Next
                    If lz > Lm Then
                        xmax = Px
                        ymax = Z1
                        Lm = lz
                    End If
                    For C1 = Px + 1 To i
                        ' Running horizontal sum: moving one column right adds column C1 + 5 and
                        ' drops column C1 - 6, keeping 11 pixels without re-summing.
                        ev = ev + Lum(C1 + 5 - dx, Z1 - dy) - Lum(C1 - 5 - 1 - dx, Z1 - dy)
                        lz = ev
                        ' E2 holds 0.5 here, so the vertical arm is summed only where the
                        ' horizontal sum exceeds 0.5.
                        If ev > e2 Then
                            For C2 = Z1 - 5 To Z1 + 5
                                p = Lum(C1 - dx, C2 - dy)
                                lz += p
                            Next
                            If lz > Lm Then
                                xmax = C1
                                ymax = Z1
                                Lm = lz
                            End If
                        End If
                    Next
                Next
                'Suchfehler: Peripherie als Sterne erkannt
                If ((xmax = xm + xs) Or (xmax = xm - xs) Or (ymax = ym + xs) Or (ymax = ym - xs)) Then
                    xmax = 0
                    ymax = 0
                End If

                ' Matches whose cross sum stays below E1 are discarded as too faint.
                If Lm < E1 Then
                    xmax = 0
                    ymax = 0
                End If
                PbWebcam.Invalidate()
                S2 = New SubPix
                If (xmax > 0) Or (ymax > 0) Then
                    S2 = SubPixelStar(xmax, ymax, dx, dy)
                    xmax = S2.X
                    ymax = S2.Y
                End If
                If (xmax > 0) Or (ymax > 0) Then
                    ' Xmean = Ymean = 0 marks no history; otherwise a running mean with weight
                    ' NMitteln, e.g. NMitteln 3, mean 100, new 104 gives (300 + 104) / 4 = 101.
                    If (Xmean = 0) And (Ymean = 0) Then
                        Xmean = xmax
                        Ymean = ymax
                    Else
                        Xmean = (Mainform.NMitteln.Value * Xmean + xmax) / (Mainform.NMitteln.Value + 1)
                        Ymean = (Mainform.NMitteln.Value * Ymean + ymax) / (Mainform.NMitteln.Value + 1)
                    End If
                    xmax = Xmean
                    ymax = Ymean
                End If
            Else
                ' A missing image or a non-positive start position returns (0, 0) without touching
                ' the mean.
                xmax = 0
                ymax = 0
            End If
            FormTecInfo.TimeStop()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Brightness centroid of a 7x7 window clipped to the image, read with GetPixel.
    ''' </summary>
    Private Function SubPixelStar(ByVal img As Bitmap, ByVal x As Integer, ByVal y As Integer) As SubPix
        Dim Min1, Min2, L, E, Sum As Double
        Dim Px As Double
        Dim St As Double
        Dim C, Z As Integer
        Dim S2 As SubPix

        Dim x1 = Max(x - 3, 0)
        Dim x2 = Min(x + 3, img.Width - 1)
        Dim y1 = Max(y - 3, 0)
        Dim y2 = Min(y + 3, img.Height - 1)
        e = 1
        min1 = 1
        min2 = 1

        For c = x1 To x2
            min1 = Min(min1, img.GetPixel(c, y1).GetBrightness())
        Next
        For c = x1 To x2
            min2 = Min(min2, img.GetPixel(c, y2).GetBrightness())
        Next
        ' Background level is the mean of the darkest pixel in the window's top row and in its
        ' bottom row.
        e = (min1 + min2) / 2

        For c = x1 To x2
            For z = y1 To y2
                L = img.GetPixel(c, z).GetBrightness()
                ' Weights are brightness minus background, so pixels darker than the background
                ' pull against the centroid.
                Px += c * (L - e)
                St += z * (L - e)
                Sum = Sum + L - e
            Next
        Next
        ' If the weights sum to zero or less, the integer input position is returned.
        If Sum > 0 Then
            S2.X = Px / Sum
            S2.Y = St / Sum
        Else
            S2.X = x
            S2.Y = y
        End If
        Return S2
    End Function

    ''' <summary>
    ''' Same centroid as the bitmap overload but read from Lum as FindStar left it, so x, y, dx, dy
    ''' must be the values of that FindStar call.
    ''' </summary>
    Private Function SubPixelStar(ByVal x As Integer, ByVal y As Integer, ByVal dx As Integer, ByVal dy As Integer) As SubPix
        Dim Min1, Min2, L, E, Sum As Double
        Dim Px As Double
        Dim St As Double
        Dim C, Z As Integer
        Dim S2 As SubPix

        ' Image coordinates become Lum indices, e.g. x 120 with dx 90 gives columns 27 to 33,
        ' clipped to Lum's bounds.
        Dim x1 = Max(x - 3 - dx, 0)
        Dim x2 = Min(x + 3 - dx, Lum.GetUpperBound(0) - 1)
        Dim y1 = Max(y - 3 - dy, 0)
        Dim y2 = Min(y + 3 - dy, Lum.GetUpperBound(1) - 1)
        e = 1
        min1 = 1
        min2 = 1

        For c = x1 To x2
            min1 = Min(min1, Lum(c, y1))
        Next
        For c = x1 To x2
            min2 = Min(min2, Lum(c, y2))
        Next
        e = (min1 + min2) / 2

        For c = x1 To x2
            For z = y1 To y2
                L = Lum(c, z)
                Px += c * (L - e)
                St += z * (L - e)
                Sum = Sum + L - e
            Next
        Next
        If Sum > 0 Then
            ' Adding dx, dy converts the centroid back to image coordinates.
            S2.X = Px / Sum + dx
            S2.Y = St / Sum + dy
        Else
            S2.X = x
            S2.Y = y
        End If
        Return S2
    End Function

    ''' <summary>
    ''' In exact mode the star position is handled by AutoguideExact; otherwise, while the focus aid
    ''' is on and TimerFocus is idle, FindStar tracks the star from the last known position.
    ''' </summary>
    Private Sub AutoGuide(ByVal GuideImage As Object)
        If Mainform.CbGuideExact.Checked Then
            If Me.Tag <> Kamera2Tag Then
                If TargetX > 0 And TargetY > 0 Then
                    If Mainform.CbGuideExact.Checked Then
                        AutoguideExact(DirectCast(GuideImage, Bitmap))
                    End If
                    ' A zero coordinate in the last star position means none is known, so the
                    ' guide target seeds it.
                    If (LStarX = 0) Or (LStarY = 0) Then
                        LStarX = TargetX
                        LStarY = TargetY
                    End If
                End If
            End If
        Else
            If MFokushilfe.Checked And Not Mainform.TimerFocus.Enabled Then
                If Not Mainform.TimerFocus.Enabled Then
                    Me.FindStar(DirectCast(GuideImage, Bitmap), LStarX, LStarY, StarX, StarY)
                    ' When no star is found, the next search restarts from the target instead of
                    ' the last position.
                    If (StarX = 0) Or (StarY = 0) Then
                        LStarX = TargetX
                        LStarY = TargetY
                    Else
                        LStarX = StarX
                        LStarY = StarY
                    End If
                End If
            Else
                ' Focus aid off or TimerFocus running: the reported star position is cleared to
                ' (0, 0).
                StarX = 0
                StarY = 0
            End If
        End If
    End Sub
#End Region
End Class
