' Records from the webcam into video series, picture series and panoramas, and moves the mount
' between panorama tiles. VRecVidStart and VRecPicStart check the file name and folder, then set
' the plans. After that, the capture callbacks do the work frame by frame. CaptureCallbackTarget
' counts frames and stops a video at VRecFramePlan. FrameCallbackTarget shows each frame, guides
' on it and passes it to CapSaveFile, which saves pictures until VrecPicPlan reaches zero. When a
' video series or picture series ends, VRecNextPano steps the mount to the next tile, keeping the
' net grid offset in PanoDx and PanoDy, and starts TimerPano.
Partial Public Class FormWebcam
    Inherits System.Windows.Forms.Form


    'Webcam'
#Region "Webcam"

    ''' <summary>
    ''' Advances a panorama by one tile, or ends it once the grid is full. It does nothing when
    ''' CbPano is at index 0. In a panorama, NPanoCount is raised on each call. PanoDx counts net
    ''' steps east (+1 per "e", -1 per "w"), and PanoDy counts net steps south (+1 per "s", -1 per
    ''' "n"), so the mount can be sent back to where it started.
    ''' </summary>
    Private Sub VRecNextPano()
        ' The grid is square with side SelectedIndex+1. For example, index 1 plans 4 tiles (2x2)
        ' and index 2 plans 9 tiles (3x3).
        Dim panoplan As Double = ((Mainform.CbPano.SelectedIndex + 1) ^ 2)
        If Mainform.CbPano.SelectedIndex > 0 Then
            ' One step in pixels is the frame less a 30-pixel margin, shrunk by the overlap
            ' percentage. For example, a width of 640 with 20 overlap gives 610*80/100 = 488.
            Dim pDx As Decimal = ((PbWebcam.Image.Width - 30) * (100 - Mainform.NPanoOverlap.Value) / 100)
            Dim pDy As Decimal = ((PbWebcam.Image.Height - 30) * (100 - Mainform.NPanoOverlap.Value) / 100)
            Mainform.NPanoCount.Value += 1
            ' The count is raised before this test, so the call that brings it up to panoplan ends
            ' the series instead of moving.
            If Mainform.NPanoCount.Value >= panoplan Then
                ' PanoPic tells which kind of series the panorama was built from, so only that
                ' side's controls are unlocked again.
                If PanoPic = True Then
                    VRecPicEnable()
                Else
                    Mainform.BVRecVidStart.Text = Mainform.ClLang.Text("Start")
                    VrecVidEnable(True)
                End If
                ' Moves back over the net offset in one combined move. A positive PanoDx returns
                ' west and a positive PanoDy returns north; a negative offset uses the reversed
                ' direction. Both offsets are then cleared.
                If PanoDx <> 0 Or PanoDy <> 0 Then
                    Dim richtungx, richtungy As String
                    richtungx = "w"
                    richtungy = "n"
                    If PanoDx < 0 Then
                        richtungx = Mainform.Umkehrrichtung(richtungx)
                    End If
                    If PanoDy < 0 Then
                        richtungy = Mainform.Umkehrrichtung(richtungy)
                    End If
                    Mainform.GuideStop()
                    Mainform.Guidespeed_einstellen(Mainform.GuideSpeedValue.x8)
                    Mainform.GuideMove(richtungx, GuidePulseTime(Pixel2ArcSec(PanoDx * pDx)), richtungy, GuidePulseTime(Pixel2ArcSec(PanoDy * pDy)))
                    PanoDx = 0
                    PanoDy = 0
                End If
            Else
                Mainform.Guidespeed_einstellen(Mainform.GuideSpeedValue.x8)
                Mainform.TssRa.Text = String.Empty
                Mainform.TssDec.Text = String.Empty
                ' While guiding is on, waits 3 seconds before restarting TimerMoonTrack and
                ' starting the next step.
                If Mainform.TimerGuide.Enabled = True Then
                    System.Threading.Thread.Sleep(3000)
                End If
                Mainform.TimerMoonTrack.Stop()
                Mainform.TimerMoonTrack.Start()
                Mainform.TssRa.Text = String.Empty
                Mainform.TssDec.Text = String.Empty
                ' The first step of a new panorama starts the offset count from zero.
                If Mainform.NPanoCount.Value = 1 Then
                    PanoDx = 0
                    PanoDy = 0
                End If
                Select Case Mainform.CbPanoStartPos.SelectedIndex
                    ' Each start position maps every count to one step direction. A count listed
                    ' under more than one Case takes the first match.
                    Case 0
                        Select Case Mainform.NPanoCount.Value
                            Case 1, 5, 6, 9, 17, 18, 19, 20, 25, 37 To 42, 49, 65 To 72
                                PanoDy -= 1
                                Mainform.GuideStop()
                                Mainform.GuideMove("n", GuidePulseTime(Pixel2ArcSec(pDy)))
                            Case 2, 4, 10, 11, 12, 16, 26 To 30, 36, 50 To 56, 64
                                PanoDx += 1
                                Mainform.GuideStop()
                                Mainform.GuideMove("e", GuidePulseTime(Pixel2ArcSec(pDx)))
                            Case 3, 13, 14, 15, 31 To 35, 57 To 63
                                PanoDy += 1
                                Mainform.GuideStop()
                                Mainform.GuideMove("s", GuidePulseTime(Pixel2ArcSec(pDy)))
                            Case 7, 8, 21, 22, 23, 24, 43 To 48, 72 To 80
                                PanoDx -= 1
                                Mainform.GuideStop()
                                Mainform.GuideMove("w", GuidePulseTime(Pixel2ArcSec(pDx)))
                        End Select
                    ' With this layout the mount spirals outward from the start: n, e, s s, w w, n
                    ' n n, e e e, s s s s, and so on. Each leg grows by one step every two turns.
                    Case 1
                        Select Case Mainform.NPanoCount.Value
                            Case 1, 7 To 9, 21 To 25, 43 To 49, 73 To 80
                                PanoDy -= 1
                                Mainform.GuideStop()
                                Mainform.GuideMove("n", GuidePulseTime(Pixel2ArcSec(pDy)))
                            Case 2, 10 To 12, 26 To 30, 50 To 56
                                PanoDx += 1
                                Mainform.GuideStop()
                                Mainform.GuideMove("e", GuidePulseTime(Pixel2ArcSec(pDx)))
                            Case 3, 4, 13 To 16, 31 To 36, 57 To 64
                                PanoDy += 1
                                Mainform.GuideStop()
                                Mainform.GuideMove("s", GuidePulseTime(Pixel2ArcSec(pDy)))
                            Case 5, 6, 17 To 20, 37 To 42, 65 To 72
                                PanoDx -= 1
                                Mainform.GuideStop()
                                Mainform.GuideMove("w", GuidePulseTime(Pixel2ArcSec(pDx)))
                        End Select
                    Case 2
                        Select Case Mainform.NPanoCount.Value
                            Case 1, 3, 4, 10 To 13, 17, 26 To 31, 35, 39, 50 To 57, 59, 61, 65, 69
                                PanoDy -= 1
                                Mainform.GuideStop()
                                Mainform.GuideMove("n", GuidePulseTime(Pixel2ArcSec(pDy)))
                            Case 7, 8, 15, 19, 21 To 24, 33, 37, 41, 43 To 48, 63, 67, 73 To 80
                                PanoDy += 1
                                Mainform.GuideStop()
                                Mainform.GuideMove("s", GuidePulseTime(Pixel2ArcSec(pDy)))
                            Case 14, 16, 18, 25, 58, 60, 62, 64, 66, 68, 70, 71
                                PanoDx += 1
                                Mainform.GuideStop()
                                Mainform.GuideMove("e", GuidePulseTime(Pixel2ArcSec(pDx)))
                            Case 5, 6, 9, 32, 34, 36, 38, 40, 42, 49
                                PanoDx -= 1
                                Mainform.GuideStop()
                                Mainform.GuideMove("w", GuidePulseTime(Pixel2ArcSec(pDx)))
                            ' Counts found in none of the four lists move on both axes at once,
                            ' and both offsets change to match.
                            Case Else
                                If Mainform.NPanoCount.Value = 42 Then
                                    PanoDx -= 1
                                    PanoDy -= 1
                                    Mainform.GuideStop()
                                    Mainform.GuideMove("n", GuidePulseTime(Pixel2ArcSec(pDy)), "w", GuidePulseTime(Pixel2ArcSec(pDx)))
                                ElseIf Mainform.NPanoCount.Value = 2 Then
                                    PanoDx += 1
                                    PanoDy += 1
                                    Mainform.GuideStop()
                                    Mainform.GuideMove("s", GuidePulseTime(Pixel2ArcSec(pDy)), "e", GuidePulseTime(Pixel2ArcSec(pDx)))
                                ElseIf Mainform.NPanoCount.Value = 20 OrElse Mainform.NPanoCount.Value = 72 Then
                                    PanoDx += 1
                                    PanoDy -= 1
                                    Mainform.GuideStop()
                                    Mainform.GuideMove("n", GuidePulseTime(Pixel2ArcSec(pDy)), "e", GuidePulseTime(Pixel2ArcSec(pDx)))
                                End If
                        End Select
                End Select
                ' TimerPano waits one guide interval plus LzbWait seconds before the next capture.
                ' This gives the move time to finish and the image time to settle.
                TimerPano.Interval = Mainform.TimerGuide.Interval + My.Settings.LzbWait * 1000
                TimerPano.Start()
                Mainform.TSS_Message.Text = Mainform.ClLang.Text("Ausrichten")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Called for each captured video frame. While CaptureCheck is set, it only counts frames into
    ''' FramesCount. Otherwise a VRecFramePlan of 0 leaves the length unlimited here. With a plan of
    ''' 100, VRecFrame climbs to 100, and the next call stops the video instead of counting.
    ''' </summary>
    Public Function CaptureCallbackTarget(ByVal hwnd As IntPtr, ByRef lpVHdr As VIDEOHDR) As IntPtr
        If CaptureCheck = True Then
            FramesCount += 1
        Else
            If VRecFramePlan > 0 Then
                If VRecFrame >= VRecFramePlan Then
                    VRecVidStop()
                Else
                    VRecFrame += 1
                End If
            End If
        End If
        ' Nothing as an IntPtr is IntPtr.Zero.
        Return Nothing
    End Function

    Public Sub Statusstrip1Update()
        Dim retval As Boolean


        Dim capStat As CAPSTATUS
        capStat = New CAPSTATUS()

        ' Asks the capture window for its CAPSTATUS, with the structure size as the message
        ' parameter. Only the dropped-frame count is used from the reply.
        retval = SendMessage(CInt(VideoHandle), WM_CAP_GET_STATUS, Len(capStat), capStat)
        Mainform.TSS_Message.Text = "Video " & VRecNrVid.ToString & ": " & VRecFrame.ToString & " Frames OK / " & capStat.dwCurrentVideoFramesDropped.ToString & " Dropped"

    End Sub

    ''' <summary>
    ''' Counts every capture error reported for the current recording in VrecFrameNok.
    ''' </summary>
    Public Function ErrorCallbackTarget(ByVal hwnd As IntPtr, ByRef lpVHdr As VIDEOHDR) As IntPtr
        VrecFrameNok += 1
        Return Nothing
    End Function

    Public Function FrameCallbackTarget(ByVal hwnd As IntPtr, ByRef lpVHdr As VIDEOHDR) As IntPtr
        CaptureAktiv = False
        ' A hidden PWebcam is handled here as the end of a video. The preview and crosshair go
        ' back to normal, and then the next video of the series starts or the series ends.
        If PWebcam.Visible = False Then
            FadenkreuzClose()
            FormFadenkreuzInv.Close()
            PWebcam.Visible = True
            If Mainform.CbPano.SelectedIndex = 0 Then
                Mainform.BVRecVidStart.Text = Mainform.ClLang.Text("Start")
                VrecVidEnable(True)
            End If
            TimerCapture.Stop()
            Statusstrip1Update()
            ' Videos are started one by one until VRecNrVidPlan is reached. After the last one,
            ' both counters are cleared and the panorama may move on.
            If VRecNrVid < VRecNrVidPlan Then
                VRecVidStartSingle()
            Else
                VRecNrVid = 0
                VRecNrVidPlan = 0
                If Mainform.CbPano.SelectedIndex = 0 Then
                    Mainform.BVRecVidStart.Text = Mainform.ClLang.Text("Start")
                End If
                Mainform.BVRecVidStart.Refresh()
                TimerCapture.Stop()
                VRecNextPano()
            End If
        End If

        ' With CbLzb checked, the frame is neither shown, guided on nor saved here.
        If Mainform.CbLzb.Checked = False Then
            Try


                ' If the capture or conversion throws, the error is swallowed and BmpDisplay keeps
                ' its previous value, so the preview shows the last good frame.
                BmpDisplay = CapturePicture(VideoHandle)
                ' A WcRaw above 0 treats the frame as raw sensor data. It is converted to RGB24
                ' and demosaiced with the pattern that WcRaw selects.
                If My.Settings.WcRaw > 0 Then
                    BmpDisplay = Mainform.ClBmpEd.Bmp2RGB24(BmpDisplay)
                    Mainform.ClBmpEd.PutBmp(BmpDisplay)
                    Mainform.ClBmpEd.Cfa2Rgb24P(My.Settings.WcRaw)
                    BmpDisplay = Mainform.ClBmpEd.GetBmp24RGB(False)
                End If
                BdarkEnable(True)

            Catch ex As Exception

            End Try
            If BmpDisplay IsNot Nothing Then
                PbWebcam.Image = BmpDisplay
            End If
            ' Guiding and saving both use the image now in PbWebcam, which is the old one if this
            ' capture failed.
            AutoGuide(PbWebcam.Image)
            CapSaveFile()
        End If
    End Function

    Public Sub VRecVidStart()
        Currentfile = String.Empty
        MDeleteImage.Enabled = False
        MZoom100.Checked = True
        ' PanoPic False makes the end of a panorama unlock the video controls rather than the
        ' picture controls.
        PanoPic = False
        If Mainform.TbVrecName.Text <> String.Empty And Mainform.TbVrecFolder.Text <> String.Empty Then
            ' FpsCheck runs once before the first video, and VRecVidStartSingle starts each video
            ' in turn.
            VRecNrVidPlan = Mainform.NVRecNrVid.Value
            FpsCheck()
            VRecVidStartSingle()
        Else
            MessageBox.Show(Mainform.ClLang.Text("DateinameFehlt"), Mainform.ClLang.Text("Fehler"), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub

    Public Sub VRecPicStart()
        Currentfile = String.Empty
        MDeleteImage.Enabled = False
        PanoPic = True
        ' Both a file name and a folder are required before any picture is saved.
        If Mainform.TbVrecName.Text <> String.Empty And Mainform.TbVrecFolder.Text <> String.Empty Then
            ' Only the plan is set here. The pictures themselves are saved by CapSaveFile from the
            ' next frames that arrive. The numbering search restarts at index 0.
            VrecPicPlan = Mainform.NVrecNrPic.Value
            VrecDirIndex = 0
        Else
            MessageBox.Show(Mainform.ClLang.Text("DateinameFehlt"), Mainform.ClLang.Text("Fehler"), MessageBoxButtons.OK, MessageBoxIcon.Error)
            VRecPicEnable()
        End If
    End Sub

    ''' <summary>
    ''' Runs for every frame. While a picture series runs, the frame is saved under the next free
    ''' name; VrecPicPlan counts the pictures still to take.
    ''' </summary>
    Public Sub CapSaveFile()
        ' A plan of 0 or less means no picture series is running, so each frame returns at once.
        If VrecPicPlan <= 0 Then Exit Sub
        Try
            ' Raises the index until the name is free, so existing files are skipped. If indexes 0
            ' and 1 are taken, the loop saves at 2 and leaves VrecDirIndex at 3.
            Do
                VRecFilename = Mainform.TbVrecFolder.Text & "\" & Mainform.TbVrecName.Text & VrecDirIndex.ToString(Integermask) & Mainform.CbVrecExt.Text
                VrecDirIndex += 1
            Loop While IO.File.Exists(VRecFilename)
            ' CreateNew never writes over a file.
            Using Stream As New IO.FileStream(VRecFilename, IO.FileMode.CreateNew)
                PbWebcam.Image.Save(Stream, ImageFormatOf(VRecFilename))
            End Using
            FormLog.AddLogFilename(VRecFilename)
            VrecPicPlan -= 1
            ' Shows how many pictures are done: the planned number minus the number still to take.
            Mainform.TSS_Message.Text = (Mainform.NVrecNrPic.Value - VrecPicPlan).ToString & " " & Mainform.ClLang.Text("BilderOk")
        Catch ex As Exception
            MessageBox.Show(Mainform.ClLang.Text("DateiNichtGesichert") & " " & VRecFilename, Mainform.ClLang.Text("Fehler"), MessageBoxButtons.OK, MessageBoxIcon.Error)
            ' A failed save ends the whole series. The zero plan then runs the same end-of-series
            ' steps as a finished series.
            VrecPicPlan = 0
        End Try
        ' Outside a panorama the controls are unlocked here. Inside one, VRecNextPano moves on,
        ' and it is a no-op when CbPano is 0.
        If VrecPicPlan = 0 Then
            If Mainform.CbPano.SelectedIndex = 0 Then VRecPicEnable()
            VRecNextPano()
        End If
    End Sub

    ''' <summary>
    ''' The format that a picture's extension names: .jpg, .tif and .png, else Bitmap.
    ''' </summary>
    Private Function ImageFormatOf(ByVal filename As String) As Imaging.ImageFormat
        ' GetExtension keeps the dot, and LCase lets upper-case extensions match as well.
        Select Case LCase(IO.Path.GetExtension(filename))
            Case ".jpg", ".jpeg" : Return Imaging.ImageFormat.Jpeg
            Case ".tif", ".tiff" : Return Imaging.ImageFormat.Tiff
            Case ".png" : Return Imaging.ImageFormat.Png
            Case Else : Return Imaging.ImageFormat.Bmp
        End Select
    End Function

    ''' <summary>
    ''' Stops the series at once. Unlike a series that ends by itself, it does not call
    ''' VRecNextPano.
    ''' </summary>
    Public Sub VRecPicStop()
        VrecPicPlan = 0
        VRecPicEnable()
    End Sub

    ''' <summary>
    ''' Ends a picture series: the caption goes back to Start, and what BVrecPicStart_Click locked
    ''' is enabled again.
    ''' </summary>
    Public Sub VRecPicEnable()
        ' Clearing the plan makes CapSaveFile ignore any later frames, whichever path called this.
        VrecPicPlan = 0
        Mainform.BVrecPicStart.Text = Mainform.ClLang.Text("Start")
        Mainform.BVRecVidStart.Enabled = True
        Mainform.NVrecNrPic.Enabled = True
        Mainform.CbLzb.Enabled = True
        Mainform.TbVrecFolder.Enabled = True
        Mainform.TbVrecName.Enabled = True
        Mainform.CbVrecExt.Enabled = True
        Mainform.CbPano.Enabled = True
        Mainform.CbPanoStartPos.Enabled = True
        Mainform.NPanoOverlap.Enabled = True
        Mainform.BVrecFolder.Enabled = True
        BWebcam.Enabled = True
        MWebcam.Enabled = True
        MWebcamExt.Enabled = True
        MDslrExt.Enabled = True
        MBeobachten.Enabled = True
        MOpen.Enabled = True
        Mainform.TSS_Message.Text = Mainform.ClLang.Text("AufnahmeBeendet")
    End Sub

    ''' <summary>
    ''' Locks or unlocks the controls that must not change during a video. BVRecVidStart is not in
    ''' the list, so it stays usable.
    ''' </summary>
    Private Sub VrecVidEnable(Enable As Boolean)
        Mainform.BVrecPicStart.Enabled = Enable
        Mainform.CbLzb.Enabled = Enable
        Mainform.CbPano.Enabled = Enable
        Mainform.CbPanoStartPos.Enabled = Enable
        Mainform.NPanoOverlap.Enabled = Enable
        Mainform.NVRecNrVid.Enabled = Enable
        Mainform.NVRecNrFrame.Enabled = Enable
        Mainform.GbGuiding.Enabled = Enable
        Mainform.TbVrecName.Enabled = Enable
        Mainform.TbVrecFolder.Enabled = Enable
        Mainform.BVrecFolder.Enabled = Enable
        MZoom.Enabled = Enable
        BZoom.Enabled = Enable
        MFokushilfe.Enabled = Enable
        BFokushilfe.Enabled = Enable
        MenuStrip1.Enabled = Enable
        Mainform.MenuStrip.Enabled = Enable
        Mainform.ToolStrip1.Enabled = Enable
        BWebcam.Enabled = Enable
        BVideoquelle.Enabled = Enable
        MWebcam.Enabled = Enable
        MDslrExt.Enabled = Enable
        MWebcamExt.Enabled = Enable

        MBeobachten.Enabled = Enable
    End Sub

#End Region

End Class
