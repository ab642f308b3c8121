' Handles the picture side of the webcam window: a nine-step telescope search driven by repeated
' clicks, switching between live capture and still pictures, click navigation and target placement
' on the picture, drag scrolling, and opening, saving and stepping through picture files.
' Pixel2ArcSec turns picture distances into arcseconds, and GuidePulseTime turns those into
' guide-pulse milliseconds, which the search and click navigation pass to Mainform's guide calls.
' State is shared through form fields. MSuchen.Tag holds the search step, TargetX/TargetY and
' LStarX/LStarY are in unzoomed picture pixels, and BmpDisplay holds the picture shown.
' OpenFileDialog.FileName marks the last opened file: leaving live mode shows it again, and
' stepping through files reads its folder and extension.
Imports System.Drawing.Imaging


Partial Public Class FormWebcam
    Inherits Form

    ''' <summary>
    ''' Each click makes one step of a search around the starting field. At guide speed x8 it moves
    ''' the mount by 85% of the picture height (By) or width (Bx), converted to pulse milliseconds,
    ''' and advances MSuchen.Tag. Over nine clicks the moves are s, e, n, n, w, w, s, s, then e and
    ''' n together. These add up to zero in both axes, so the ninth click returns to the start and
    ''' the tag to "Suche", after visiting a 3×3 grid of fields. Nothing happens without a picture,
    ''' because its size sets the step.
    ''' </summary>
    Private Sub MSuchen_Click(ByVal sender As Object, ByVal e As EventArgs) Handles MSuchen.Click, BSuchen.Click

        Dim Bx
        Dim By

        If PbWebcam.Image IsNot Nothing Then
            ' Example: a 640×480 picture gives Bx = 544 and By = 408 pixels, so neighbouring
            ' fields overlap by 15%.
            Bx = PbWebcam.Image.Width * 0.85
            By = PbWebcam.Image.Height * 0.85

            ' Both search items are switched off on each click, and this handler does not switch
            ' them on again.
            MSuchen.Enabled = False
            MSuchenBeenden.Enabled = False

            Mainform.Guidespeed_einstellen(Mainform.GuideSpeedValue.x8)

            ' A Tag outside these nine values moves nothing, although the speed has already been
            ' set.
            Select Case MSuchen.Tag
                Case "Suche"
                    Mainform.GuideStop()
                    Mainform.GuideMove("s", GuidePulseTime(Pixel2ArcSec(By)))
                    MSuchen.Tag = "Suche N"
                    MSuchen.Image = My.Resources.Resources.Suche2
                    BSuchen.Image = My.Resources.Resources.Suche2
                Case "Suche N"
                    Mainform.GuideStop()
                    Mainform.GuideMove("e", GuidePulseTime(Pixel2ArcSec(Bx)))
                    MSuchen.Tag = "Suche NW"
                    MSuchen.Image = My.Resources.Resources.Suche3
                    BSuchen.Image = My.Resources.Resources.Suche3
                Case "Suche NW"
                    Mainform.GuideStop()
                    MSuchen.Image = My.Resources.Resources.Suche6
                    BSuchen.Image = My.Resources.Resources.Suche6
                    Mainform.GuideMove("n", GuidePulseTime(Pixel2ArcSec(By)))
                    MSuchen.Tag = "Suche W"
                Case "Suche W"
                    Mainform.GuideStop()
                    MSuchen.Image = My.Resources.Resources.Suche9
                    BSuchen.Image = My.Resources.Resources.Suche9
                    Mainform.GuideMove("n", GuidePulseTime(Pixel2ArcSec(By)))
                    MSuchen.Tag = "Suche SW"
                Case "Suche SW"
                    Mainform.GuideStop()
                    MSuchen.Image = My.Resources.Resources.Suche8
                    BSuchen.Image = My.Resources.Resources.Suche8
                    Mainform.GuideMove("w", GuidePulseTime(Pixel2ArcSec(Bx)))
                    MSuchen.Tag = "Suche S"
                Case "Suche S"
                    Mainform.GuideStop()
                    Mainform.GuideMove("w", GuidePulseTime(Pixel2ArcSec(Bx)))
                    MSuchen.Tag = "Suche SO"
                    MSuchen.Image = My.Resources.Resources.Suche7
                    BSuchen.Image = My.Resources.Resources.Suche7
                Case "Suche SO"
                    Mainform.GuideStop()
                    Mainform.GuideMove("s", GuidePulseTime(Pixel2ArcSec(By)))
                    MSuchen.Tag = "Suche O"
                    MSuchen.Image = My.Resources.Resources.Suche4
                    BSuchen.Image = My.Resources.Resources.Suche4
                Case "Suche O"
                    Mainform.GuideStop()
                    Mainform.GuideMove("s", GuidePulseTime(Pixel2ArcSec(By)))
                    MSuchen.Tag = "Suche NO"
                    MSuchen.Image = My.Resources.Resources.Suche1
                    BSuchen.Image = My.Resources.Resources.Suche1
                Case "Suche NO"
                    Mainform.GuideStop()
                    ' After the eighth step the mount sits one field south and one field west of
                    ' the start, so this combined east and north move brings it back.
                    Mainform.GuideMove("e", GuidePulseTime(Pixel2ArcSec(Bx)), "n", GuidePulseTime(Pixel2ArcSec(By)))
                    MSuchen.Tag = "Suche"
                    MSuchen.Image = My.Resources.Resources.Suche5
                    BSuchen.Image = My.Resources.Resources.Suche5
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Converts arcseconds to a pulse length in milliseconds by dividing by 15 and by the current
    ''' guide speed from Mainform.GuideSpeedAbs, then multiplying by 1000. Example: 600 arcsec at a
    ''' GSp of 8 gives 600/15/8×1000 = 5000 ms. Math.Abs makes the sign of the input irrelevant. A
    ''' GSp of 0 raises no exception, because the division is floating point; the result is
    ''' infinite, or NaN for 0 arcsec.
    ''' </summary>
    Function GuidePulseTime(ArcSec As Double) As Double

        Dim GSp As Single
        GSp = Mainform.GuideSpeedAbs(Mainform.Guidespeed)
        Return Math.Abs(ArcSec / 15 / GSp * 1000)
    End Function

    ''' <summary>
    ''' Small-angle conversion from picture pixels to arcseconds. Pixels × NPixel ÷ (NBrennweite ×
    ''' 1000) gives radians, and 360·60·60 ÷ 2π ≈ 206265 turns radians into arcseconds; a checked
    ''' BBarlow then divides by My.Settings.Barlow. Example: 100 px with NPixel 5.6 and NBrennweite
    ''' 1000 gives 100×5.6÷1,000,000×206265 ≈ 115.5 arcsec, or about 57.8 with a Barlow of 2.
    ''' </summary>
    Private Function Pixel2ArcSec(pixel As Double) As Double

        Dim MFak As Double = 1 ' Multiplikator für Barlowlinse berücksichtigen
        If BBarlow.Checked Then MFak = My.Settings.Barlow
        Return pixel / Convert.ToDouble(NBrennweite.Value) / 1000 / 2 / Math.PI * 360 * 60 * 60 / MFak * Convert.ToDouble(NPixel.Value)
    End Function

    ''' <summary>
    ''' Exact inverse of Pixel2ArcSec with the same Barlow handling. With the values above, 115.5
    ''' arcsec maps back to about 100 px.
    ''' </summary>
    Private Function ArcSec2Pixel(arcsec As Double) As Double
        Dim MFak As Double = 1 ' Multiplikator für Barlowlinse berücksichtigen
        If BBarlow.Checked Then MFak = My.Settings.Barlow
        ArcSec2Pixel = arcsec * Convert.ToDouble(NBrennweite.Value) * 1000 * 2 * Math.PI / 360 / 60 / 60 * MFak / Convert.ToDouble(NPixel.Value)
    End Function

    Private Sub MSuchenBeenden_Click(sender As Object, e As EventArgs) Handles BSuchenBeenden.Click, MSuchenBeenden.Click
        Suchen_Beenden()
    End Sub

    ''' <summary>
    ''' Resets only the step counter and icons, to the same state the ninth search click leaves. It
    ''' sends no guide command, so the mount stays where the last step put it.
    ''' </summary>
    Private Sub Suchen_Beenden()
        MSuchen.Image = My.Resources.Resources.Suche5
        BSuchen.Image = My.Resources.Resources.Suche5
        MSuchen.Tag = "Suche"
    End Sub


    ''' <summary>
    ''' Switches between live capture and picture mode. Setting MWebcam.Checked to False inside the
    ''' checked branch raises this handler again. So each failure path first runs the unchecked
    ''' branch (disconnect, search off, last file restored) and only then reaches its Return.
    ''' </summary>
    Private Sub MWebcam_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MWebcam.CheckedChanged

        Dim LpPreview As IntPtr
        MDeleteImage.Enabled = False
        Currentfile = String.Empty
        NPixel.Value = My.Settings.PixelWebcam
        Me.MVideoquelle.Enabled = MWebcam.Checked
        Me.BVideoquelle.Enabled = MWebcam.Checked
        Me.MVideokomprimierung.Enabled = MWebcam.Checked
        Me.MVideoformat.Enabled = MWebcam.Checked
        Mainform.CbGuideExact.Checked = False
        If MWebcam.Checked Then

            ' A zoom below 100% is raised to 100% before the capture size is applied to PbWebcam
            ' below.
            If Zoomvalue < 1 Then
                ZoomValueChange("100%")
            End If

            If MBeobachten.Checked Then MBeobachten.Checked = False
            MWebcamExt.Checked = False
            BmpDisplay = Nothing
            BWebcam.Checked = True
            Me.Text = MeText
            Try
                LpPreview = PbPreview.Handle
                ' The capture window is made a 640×480 child of PbPreview. A zero handle counts as
                ' a failure, just like an exception.
                VideoHandle = CreateCaptureWindow(LpPreview, 0, 0, 640, 480, 0)

                If VideoHandle = 0 Then
                    MWebcam.Checked = False
                    Return
                End If
            Catch ex As Exception
                MWebcam.Checked = False
                Return
            End Try

            If Not Mainform.CbLzb.Checked Then BDark.Checked = False

            PbWebcam.SizeMode = PictureBoxSizeMode.Zoom
            PbWebcam.ImageLocation = String.Empty

            ' Search stays off unless the mount's serial port is already open, because each search
            ' step sends guide moves.
            If Mainform.SerialPortMont.IsOpen Then
                MSuchen.Enabled = True
                MSuchenBeenden.Enabled = True
            End If

            MGetNextPic.Enabled = False
            MGetPrevPic.Enabled = False
            OpenFileDialog.FileName = String.Empty
            ' PbWebcam is sized to the capture format times the zoom, and the target and star
            ' position start at the picture centre in unzoomed pixels. For example, 640×480 at
            ' zoom 2 gives a 1280×960 box and a target of (320, 240).
            PbWebcam.Width = Zoomvalue * lCapStatus.uiImageWidth
            PbWebcam.Height = Zoomvalue * lCapStatus.uiImageHeight
            TargetX = lCapStatus.uiImageWidth / 2
            TargetY = lCapStatus.uiImageHeight / 2
            LStarX = lCapStatus.uiImageWidth / 2
            LStarY = lCapStatus.uiImageHeight / 2
            Scroll_Mitte()


            OpenFileDialog.FileName = String.Empty
            SaveFileDialog.FileName = "Webcam"
            ' The frame and stream callbacks are set once the capture window exists. Any exception
            ' from FpsCheck afterwards unchecks webcam mode and shows a message.
            SendMessageD(Me.VideoHandle, WM_CAP_SET_CALLBACK_FRAME, 0, delframeCallBack)
            SendMessageD(Me.VideoHandle, WM_CAP_SET_CALLBACK_VIDEOSTREAM, 0, delCaptureCallBack)


            TssHintergrund.Visible = False

            Try
                FpsCheck()
            Catch ex As Exception
                MessageBox.Show(Mainform.ClLang.Text("VerbindungWebcamProblem"), Mainform.ClLang.Text("Fehler"))
                MWebcam.Checked = False
                Return
            End Try

            Mainform.NGuideNumPicsCheck()
        Else
            BWebcam.Checked = False
            Try
                ' Disconnect errors are ignored, so the rest of the switch-off always runs.
                Disconnect(VideoHandle, 0)
            Catch ex As Exception

            End Try
            MFokushilfe.Checked = False
            MSuchen.Enabled = False
            MSuchenBeenden.Enabled = False
            ' The last opened file, if there is one, is shown again through ImageLocation;
            ' otherwise the picture is cleared.
            If Not OpenFileDialog.FileName = String.Empty Then
                PbWebcam.ImageLocation = OpenFileDialog.FileName
            Else
                PbWebcam.Image = Nothing
            End If
            TssFps.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' A left click moves the mount so the clicked point goes to the target point; a right click
    ''' sets a new target. A click that ends a drag (Hand cursor from PbWebcam_MouseMove) only
    ''' restores the cross cursor, so panning never triggers a move. Clicks at an x or y of 0 are
    ''' ignored, and so is every click when no picture is shown.
    ''' </summary>
    Private Sub PbMouseClick(ByVal e As System.Windows.Forms.MouseEventArgs)
        Dim Erfolg As Boolean
        TimerScroll.Stop()
        If PbWebcam.Image IsNot Nothing Then
            Erfolg = False
            If PbWebcam.Cursor Is Cursors.Hand Then
                PbWebcam.Cursor = CursorCross()
            Else
                If e.X > 0 And e.Y > 0 Then
                    If (e.Button = Windows.Forms.MouseButtons.Left) Then

                        ' An active search is first offered for ending, and the click navigation
                        ' continues whatever the answer is.
                        If MSuchen.Tag <> "Suche" Then
                            If MessageBox.Show(Mainform.ClLang.Text("SucheBeenden"), Mainform.ClLang.Text("SucheAktiv"), MessageBoxButtons.YesNo, MessageBoxIcon.Question,
                                MessageBoxDefaultButton.Button1, MessageBoxOptions.DefaultDesktopOnly) = Windows.Forms.DialogResult.Yes Then Suchen_Beenden()
                        End If

                        ' While TimerDiaNavigation runs, further clicks skip the question and move
                        ' at once.
                        If Not TimerDiaNavigation.Enabled Then

                            ' The crosshair forms drop TopMost so the question is not hidden
                            ' behind them. They are set TopMost again afterwards, even if they
                            ' were not visible before.
                            If FormFadenkreuz.Visible Then
                                FormFadenkreuz.TopMost = False
                                FormFadenkreuzInv.TopMost = False
                            End If

                            ' A position with right ascension below 0.3 and declination within ±5°
                            ' gets the NichtSync question instead of the usual one. Both questions
                            ' set Erfolg only on Yes.
                            If (Mainform.Rektaszension < 0.3) And (Math.Abs(Mainform.DeklinationGrad) < 5) Then

                                If MessageBox.Show(Mainform.ClLang.Text("NichtSync"), Mainform.ClLang.Text("Frage"), MessageBoxButtons.YesNo, MessageBoxIcon.Question,
                                    MessageBoxDefaultButton.Button1, MessageBoxOptions.DefaultDesktopOnly) = Windows.Forms.DialogResult.Yes Then Erfolg = True

                            ElseIf MessageBox.Show(Mainform.ClLang.Text("KlickNavigation"), Mainform.ClLang.Text("Frage"), MessageBoxButtons.YesNo,
                                MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.DefaultDesktopOnly) = Windows.Forms.DialogResult.Yes Then
                                Erfolg = True
                            End If

                            FormFadenkreuz.TopMost = True
                            FormFadenkreuzInv.TopMost = True
                        Else
                            Erfolg = True
                        End If

                        If Erfolg Then
                            ' No move is made while Mainform's guide timer runs.
                            If Not Mainform.TimerGuide.Enabled Then
                                TimerDiaNavigation.Stop()
                                TimerDiaNavigation.Start()
                                Mainform.GuideStop()
                                Dim ArcSec As Single
                                ' The larger axis offset between click and target, first in
                                ' unzoomed pixels and then in arcseconds, picks the speed: x2
                                ' below 180, x8 from 180, and x16 from 900. Example: zoom 2, click
                                ' (800, 600) and target (320, 240) give offsets of 80 and 60 px.
                                ' With NPixel 5.6 and NBrennweite 1000 that is about 92 arcsec, so
                                ' x2.
                                ArcSec = Math.Max(Pixel2ArcSec(Math.Abs(e.X / Zoomvalue - TargetX)), Pixel2ArcSec(Math.Abs(e.Y / Zoomvalue - TargetY)))
                                Mainform.Guidespeed_einstellen(Mainform.GuideSpeedValue.x2)
                                If ArcSec >= 180 Then Mainform.Guidespeed_einstellen(Mainform.GuideSpeedValue.x8)
                                If ArcSec >= 900 Then Mainform.Guidespeed_einstellen(Mainform.GuideSpeedValue.x16)
                                GoToTarget(e.X / Zoomvalue, e.Y / Zoomvalue, TargetX, TargetY, 1, 1)
                            End If
                        End If
                    End If

                    If (e.Button = Windows.Forms.MouseButtons.Right) Then
                        TargetX = e.X / Zoomvalue
                        TargetY = e.Y / Zoomvalue
                        ' A right click within 10 unzoomed pixels of PbWebcam's centre in both
                        ' axes snaps the target to that exact centre. For example, (325, 236) on a
                        ' 640×480 picture becomes (320, 240).
                        If Math.Abs(TargetX - PbWebcam.Width / 2 / Zoomvalue) < 10 And Math.Abs(TargetY - PbWebcam.Height / 2 / Zoomvalue) < 10 Then
                            TargetX = PbWebcam.Width / 2 / Zoomvalue
                            TargetY = PbWebcam.Height / 2 / Zoomvalue
                        End If

                        TssZielAusgeben()
                        ' The star position follows the new target, and with the focus aid on,
                        ' AutoGuide runs on the current picture right away.
                        LStarX = TargetX
                        LStarY = TargetY
                        If MFokushilfe.Checked Then
                            If PbWebcam.Image IsNot Nothing Then AutoGuide(PbWebcam.Image)
                        End If
                    End If
                    PbWebcam.Invalidate()
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Shows the brightness under the mouse, read from BmpDisplay at unzoomed coordinates. Errors
    ''' such as a missing BmpDisplay or a point outside it are swallowed, so mouse movement never
    ''' fails.
    ''' </summary>
    Public Sub PbWebcam_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PbWebcam.MouseMove
        If PbWebcam.Image IsNot Nothing Then

            Try
                TssLum.Text = "Lum=" & BmpDisplay.GetPixel(e.X / Zoomvalue, e.Y / Zoomvalue).GetBrightness.ToString(Mask2D)
            Catch ex As Exception
            End Try

            ' Dragging with the left button pans only when the zoomed picture is wider than 640
            ' px. The Hand cursor set here is what lets PanelScroll act, and it also makes the
            ' following click only reset the cursor.
            If e.Button = Windows.Forms.MouseButtons.Left And PbWebcam.Image.Width * Zoomvalue > 640 Then
                PbWebcam.Cursor = Cursors.Hand
                PanelScroll(Control.MousePosition.X, Control.MousePosition.Y)
            End If

        End If
    End Sub

    ''' <summary>
    ''' Pans PWebcam by the mouse travel since the drag started, using screen coordinates and the
    ''' start values XMoveStart/YMoveStart and XPosStart/YPosStart kept in fields. Nothing happens
    ''' until at least one of the mouse start coordinates is above 0.
    ''' </summary>
    Private Sub PanelScroll(ByVal x As Integer, ByVal y As Integer)
        Dim MovePoint As Point
        If PbWebcam.Cursor Is Cursors.Hand Then
            If XMoveStart > 0 Or YMoveStart > 0 Then
                MovePoint = New Point
                MovePoint.X = -XPosStart + XMoveStart - x
                MovePoint.Y = -YPosStart + YMoveStart - y
                ' AutoScrollPosition reads back as negative offsets but is set with positive ones,
                ' so the new point is negated for the comparison. Only a real change scrolls the
                ' panel and stops TimerDiaNavigation.
                If Not PWebcam.AutoScrollPosition.X = -MovePoint.X Or Not PWebcam.AutoScrollPosition.Y = -MovePoint.Y Then
                    PWebcam.AutoScrollPosition = MovePoint
                    TimerDiaNavigation.Stop()
                End If
            End If
        End If
    End Sub


    Private Sub MOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MOpen.Click
        OpenFileDialog.Filter = Mainform.ClLang.Text("FilterBild")
        OpenFileDialog.InitialDirectory = My.Settings.InitialdirectoryBMP

        If OpenFileDialog.InitialDirectory = String.Empty Then OpenFileDialog.InitialDirectory = FileIO.SpecialDirectories.MyDocuments
        If OpenFileDialog.ShowDialog = Windows.Forms.DialogResult.OK Then
            My.Settings.InitialdirectoryBMP = System.IO.Path.GetDirectoryName(OpenFileDialog.FileName)
            ' Unchecking live mode first runs its unchecked branch, which already points
            ' PbWebcam.ImageLocation at the chosen file, before OpenFile loads that file as a
            ' bitmap.
            If MWebcam.Checked Then MWebcam.Checked = False
            OpenFile(OpenFileDialog.FileName)
            If MBeobachten.Checked Then MBeobachten.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' Speichern writes the shown picture over the opened file, in the format of its extension.
    ''' A RAW file, or a name that is no picture file, is never written: there it asks for a name as
    ''' Speichern unter does.
    ''' </summary>
    Private Sub MSpeichern_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MSpeichern.Click, MSpeichernunter.Click
        ' The extension of the current save name decides the path. After OpenFile the save name is
        ' the opened file's name. After live mode starts it is "Webcam", which has no extension
        ' and so always asks for a name.
        Select Case System.IO.Path.GetExtension(SaveFileDialog.FileName).ToLower
            Case ".jpg", ".jpeg", ".bmp", ".tif", ".tiff", ".png"
                ' Speichern on a picture name writes without any dialog. Speichern unter shows the
                ' dialog with the current name and stops on Cancel.
                If sender Is MSpeichernunter AndAlso SaveFileDialog.ShowDialog <> Windows.Forms.DialogResult.OK Then Exit Sub
            Case Else
                ' Offered without its extension, a RAW name gets a picture extension.
                SaveFileDialog.FileName = System.IO.Path.ChangeExtension(SaveFileDialog.FileName, Nothing)
                If SaveFileDialog.ShowDialog <> Windows.Forms.DialogResult.OK Then Exit Sub
        End Select
        Try
            ' A copy is saved: OpenFile has closed the stream that the picture was read from.
            Using Kopie As New Bitmap(PbWebcam.Image), bmpStream As New System.IO.FileStream(SaveFileDialog.FileName, IO.FileMode.Create)
                Kopie.Save(bmpStream, ImageFormatOf(SaveFileDialog.FileName))
            End Using
        Catch ex As Exception
            MessageBox.Show(Mainform.ClLang.Text("DateiNichtGesichert") & " " & SaveFileDialog.FileName, Mainform.ClLang.Text("Fehler"), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Loads a picture into the display, or hands RAW camera files to RawOpen. Any live capture is
    ''' disconnected first, and the save name becomes OpenFileDialog.FileName rather than the
    ''' filename argument. An empty name does nothing.
    ''' </summary>
    Private Sub OpenFile(filename As String)
        If Not filename = String.Empty Then
            MSuchen.Enabled = False
            MSuchenBeenden.Enabled = False
            MGetNextPic.Enabled = True
            MGetPrevPic.Enabled = True

            Disconnect(VideoHandle, 0)
            SaveFileDialog.FileName = OpenFileDialog.FileName
            Dim NeuerAsAlter As Boolean = True

            Select Case System.IO.Path.GetExtension(filename).ToLower
                Case ".pef", ".crw", ".cr2", ".nef"
                    RawOpen(filename)
                    ' RAW files leave here, so this method does not update the title, Currentfile
                    ' or the delete item for them.
                    Exit Sub
            End Select

            Try
                Dim i As Integer
                ' Waits for the file to appear, with up to 11 checks and IDS_CAP_STAT_LIVE_MODE
                ' milliseconds of sleep between them. After that the open is tried anyway, and a
                ' failure leads to the retry below.
                For i = 0 To 10
                    If System.IO.File.Exists(filename) Then Exit For
                    System.Threading.Thread.Sleep(IDS_CAP_STAT_LIVE_MODE)
                Next

                ' FileShare.Write lets a program that is still writing the file keep it open while
                ' it is read here.
                Dim bmpStream As New System.IO.FileStream(filename, IO.FileMode.Open, IO.FileAccess.Read, IO.FileShare.Write)
                Dim NeuesBild As Bitmap
                Try
                    NeuesBild = New Bitmap(bmpStream)
                Finally
                    bmpStream.Close()
                End Try

                ' A picture of the same size as the previous one sets NeuerAsAlter to False, which
                ' keeps the current scroll position.
                If Not BmpDisplay Is Nothing Then If BmpDisplay.Size = NeuesBild.Size Then NeuerAsAlter = False
                BmpDisplay = NeuesBild
                BdarkEnable(True)
            Catch ex1 As Exception

                ' Any failure of the first read is retried once after 5 seconds. If that also
                ' fails, a pending RAW request restarts TimerCanon and the displayed picture is
                ' left as it was.
                Try

                    System.Threading.Thread.Sleep(5000)
                    Dim bmpStream As New System.IO.FileStream(filename, IO.FileMode.Open, IO.FileAccess.Read, IO.FileShare.Write)
                    Dim NeuesBild As Bitmap
                    Try
                        NeuesBild = New Bitmap(bmpStream)
                    Finally
                        bmpStream.Close()
                    End Try

                    If Not BmpDisplay Is Nothing Then If BmpDisplay.Size = NeuesBild.Size Then NeuerAsAlter = False
                    BmpDisplay = NeuesBild
                    BdarkEnable(True)

                Catch ex3 As Exception
                    If RawRequested Then
                        RawRequested = False
                        TimerCanon.Start()
                    End If
                    Return

                End Try
            End Try


            ' bei neuem Bild die Scrollbars auf Null setzen
            If Math.Abs(PbWebcam.Height - Int(BmpDisplay.Height * Zoomvalue)) > 1 Or Math.Abs(PbWebcam.Width - Int(BmpDisplay.Width * Zoomvalue)) > 1 Then
                ' PbWebcam still has the previous picture's zoomed size here, so a difference over
                ' 1 px means a new size. In that case the target and star position are reset to
                ' the centre, for example (1500, 1000) for a 3000×2000 picture.
                Oldxm = 0
                Oldym = 0
                TargetX = BmpDisplay.Width / 2
                TargetY = BmpDisplay.Height / 2
                TssZielAusgeben()
                LStarX = TargetX
                LStarY = TargetY
            End If

            ' Only in plain file mode, and only while NPixel is still 1, is a pixel size taken
            ' from the settings: pictures taller than 1500 px get PixelDslr, all others
            ' PixelWebcam.
            If Not MDslrExt.Checked And Not MWebcamExt.Checked And Not MBeobachten.Checked Then
                If NPixel.Value = 1 Then
                    If BmpDisplay.Height > 1500 Then
                        NPixel.Value = My.Settings.PixelDslr
                    Else
                        NPixel.Value = My.Settings.PixelWebcam
                    End If
                End If
            End If


            ' ImageFilter48 and Mainform.ClBmpEd.Bmp2RGB24 are applied before the picture is
            ' shown. PbWebcam is resized only after PicProcess, because the size check above
            ' needed the old size.
            ImageFilter48(BmpDisplay)
            BmpDisplay = Mainform.ClBmpEd.Bmp2RGB24(BmpDisplay)
            PbWebcam.Image = BmpDisplay
            PicProcess(PbWebcam.Image, BmpDark)
            PbWebcam.Height = BmpDisplay.Height * Zoomvalue
            PbWebcam.Width = BmpDisplay.Width * Zoomvalue

            If NeuerAsAlter Then Scroll_Mitte()


            Me.Text = MeText & " - " & System.IO.Path.GetFileName(filename)
            Currentfile = filename
            MDeleteImage.Enabled = True
            NeuesBildDa = True
            Dim test = GetShortPathname(Mainform.FokuspokusTemp)
            ' A file whose path starts with the short path of Mainform.FokuspokusTemp is passed to
            ' Mainform.TempDelete after loading. Because the comparison uses the short form, a
            ' filename given in long form may not match.
            If (filename.StartsWith(GetShortPathname(Mainform.FokuspokusTemp))) Then Mainform.TempDelete(filename)

        End If
    End Sub

    ''' <summary>
    ''' Fills Filenames with the files in the folder of OpenFileDialog.FileName whose extension
    ''' matches that of filename, then sorts them with FilenamesSort. With no opened file, Filenames
    ''' is left unchanged.
    ''' </summary>
    Private Sub FilenamesLesen(filename As String)

        If Not OpenFileDialog.FileName = String.Empty Then
            Dim Path As String
            ' Without a separator added, the names come back as OpenFileDialog writes them; Mono
            ' returned "dir\/name" for "dir\", which the search below never found.
            Path = System.IO.Path.GetDirectoryName(OpenFileDialog.FileName)
            Dim pattern As String = "*" & System.IO.Path.GetExtension(filename)
            Filenames = System.IO.Directory.GetFiles(Path, pattern)
            FilenamesSort()
        End If
    End Sub


    ''' <summary>
    ''' Finds the file after filenameIn in the sorted list in up to three passes, each ending in
    ''' String.Empty on failure. Example with a.jpg, b.jpg and c.jpg: b.jpg gives c.jpg, and c.jpg,
    ''' the last, gives c.jpg again. A missing bb.jpg gives c.jpg from the second pass, and a
    ''' missing d.jpg gives a.jpg from the third. An empty or unset list gives String.Empty.
    ''' </summary>
    Private Sub FileGetNextPic(filenameIn As String, ByRef nextfile As String)

        Dim i As Integer
        ' The list is read with OpenFileDialog.FileName, so its folder and extension decide the
        ' candidates, not those of filenameIn.
        FilenamesLesen(OpenFileDialog.FileName)

        Try
            i = 0

            ' A name that is not in the list runs the index past the end, and the resulting
            ' exception leads to the second pass.
            While Not Filenames(i) = filenameIn
                i += 1
            End While
            Try
                ' For the last entry, i + 1 is out of range and the same file is returned, so
                ' stepping stops at the end instead of wrapping.
                nextfile = Filenames(i + 1)
            Catch ex As Exception
                nextfile = Filenames(i)
            End Try

        Catch ex As Exception
            nextfile = String.Empty
        End Try

        If nextfile = String.Empty Then
            i = 0
            Try
                ' The second pass takes the first entry that is not smaller than filenameIn, which
                ' is where a deleted or missing file would have stood.
                While Filenames(i) < filenameIn
                    i += 1
                End While
                Try
                    nextfile = Filenames(i)
                Catch ex As Exception
                    nextfile = Filenames(i)
                End Try
            Catch ex As Exception
                nextfile = String.Empty
            End Try
        End If

        If nextfile = String.Empty Then
            Try
                ' The third pass wraps to the first entry when filenameIn sorts after all of them.
                nextfile = Filenames(0)
            Catch ex As Exception
                nextfile = String.Empty
            End Try
        End If
    End Sub


End Class
