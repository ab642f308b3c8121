' Handles the webcam window's guiding, overlays and file handling: AutoguideExact locates the
' guide star on each frame, and when the star is outside tolerance it sends a correction through
' GoToTarget. GoToTarget turns the pixel offset into directions and pulse times for
' Mainform.GuideMove. The star search is seeded from LStarX/LStarY, and GuideCount paces the
' corrections between frames. Each toolbar button and its menu twin copy Checked to each other.
' Other handlers cover the dark frame, the frame-rate probe, telling a click from a drag, panorama
' timing, crosshair overlay placement and newly arrived camera files. Option Strict Off allows the
' late binding used in FilenameNum and ContextMenueClose_MouseLeave.
Option Strict Off
Imports System
Imports System.IO
Imports System.Drawing
Imports System.Drawing.Imaging
Imports System.Drawing.Drawing2D
Imports System.Runtime.InteropServices


Partial Public Class FormWebcam
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs once per guide frame. A frame with GuideCount &gt;= 0 and no running guide pulse is a
    ''' correction frame, and it sets GuideCount to -NGuideNumPics. With NGuideNumPics = 3, the
    ''' counter goes -3 and then -2 at the end of that call, -1 and 0 on the next two frames, and
    ''' the fourth frame corrects again.
    ''' </summary>
    Private Sub AutoguideExact(ByVal GuideImage As Bitmap)

        ' The drift timer runs exactly while a nonzero RA drift value is set.
        If Mainform.NDriftRa.Value <> 0 Then
            If Not TimerDrift.Enabled Then TimerDrift.Start()
        Else
            If TimerDrift.Enabled Then TimerDrift.Stop()
        End If

        If (GuideCount >= 0 And Not Mainform.TimerGuide.Enabled) Then
            GuideCount = -Mainform.NGuideNumPics.Value
            FindStar(GuideImage, LStarX, LStarY, StarX, StarY)
            ' A position of (0,0) is not plotted on the guide graph.
            If StarX > 0 Or StarY > 0 Then Mainform.DrawGuideImage(Pixel2ArcSec(StarX - TargetX), Pixel2ArcSec(StarY - TargetY))
            'richtig einguidedten Stern messen.
            If Not Mainform.CBDrehung.Checked Then
                ' With CBDrehung unchecked, X is tested against the RA tolerance and Y against the
                ' Dec tolerance. The Dec axis is ignored when its guide factor is 0.
                If (Math.Abs(StarX - TargetX) > ArcSec2Pixel(Mainform.NGuideTolRa.Value) Or (Mainform.NGuideFactorDec.Value > 0 And Math.Abs(StarY - TargetY) > ArcSec2Pixel(Mainform.NGuideTolDec.Value))) Then
                    Mainform.GuideStop()
                    ' The guide speed is set before GoToTarget issues the pulses.
                    Mainform.Guidespeed_einstellen(Mainform.GuideSpeedValue.x2)
                    GoToTarget(StarX, StarY, TargetX, TargetY, Mainform.NGuideFactorRa.Value, Mainform.NGuideFactorDec.Value)
                    ' h and a keep the position where this correction started, so the monitoring
                    ' frames below can detect the star crossing the target.
                    h = StarX : a = StarY
                    ' In this single-line If, both colon-joined assignments belong to their
                    ' branch: live webcam without CbLzb seeds the next search at the star, and
                    ' otherwise at the target.
                    If MWebcam.Checked And Mainform.CbLzb.Checked = False Then LStarX = StarX : LStarY = StarY Else LStarX = TargetX : LStarY = TargetY
                Else
                    LStarX = StarX : LStarY = StarY
                End If
            Else
                ' With CBDrehung checked, the axes swap: X uses the Dec tolerance and is gated by
                ' the Dec factor, while Y always uses the RA tolerance. The factors passed to
                ' GoToTarget are swapped to match.
                If (Mainform.NGuideFactorDec.Value > 0 And Math.Abs(StarX - TargetX) > ArcSec2Pixel(Mainform.NGuideTolDec.Value) Or (Math.Abs(StarY - TargetY) > ArcSec2Pixel(Mainform.NGuideTolRa.Value))) Then
                    Mainform.GuideStop()
                    Mainform.Guidespeed_einstellen(Mainform.GuideSpeedValue.x2)
                    GoToTarget(StarX, StarY, TargetX, TargetY, Mainform.NGuideFactorDec.Value, Mainform.NGuideFactorRa.Value)
                    h = StarX : a = StarY
                    If MWebcam.Checked And Mainform.CbLzb.Checked = False Then LStarX = StarX : LStarY = StarY Else LStarX = TargetX : LStarY = TargetY
                Else
                    LStarX = StarX : LStarY = StarY
                End If
            End If

        Else

            ' On frames between corrections the star is only measured and plotted.
            FindStar(GuideImage, LStarX, LStarY, StarX, StarY)

            If StarX > 0 Or StarY > 0 Then Mainform.DrawGuideImage(Pixel2ArcSec(StarX - TargetX), Pixel2ArcSec(StarY - TargetY))

            ' While a pulse runs, it is cut short once the star passes the target by more than the
            ' tolerance on the side opposite to where it started. With h = 100, TargetX = 110 and
            ' a 2 px tolerance, the pulse stops when StarX > 112.
            If Mainform.TimerGuide.Enabled Then
                If Mainform.CBDrehung.Checked = False Then

                    If (h < TargetX And StarX > TargetX + ArcSec2Pixel(Mainform.NGuideTolRa.Value) Or h > TargetX And StarX < TargetX - ArcSec2Pixel(Mainform.NGuideTolRa.Value)) Then Mainform.GuideStop()

                    ' The Dec stop test only applies when the Dec factor is above 0.6.
                    If Mainform.NGuideFactorDec.Value > 0.6 Then
                        If (a < TargetY And StarY > TargetY + ArcSec2Pixel(Mainform.NGuideTolDec.Value) Or a > TargetY And StarY < TargetY - ArcSec2Pixel(Mainform.NGuideTolDec.Value)) Then Mainform.GuideStop()
                    End If

                Else

                    If (a < TargetY And StarY > TargetY + ArcSec2Pixel(Mainform.NGuideTolRa.Value) Or a > TargetY And StarY < TargetY - ArcSec2Pixel(Mainform.NGuideTolRa.Value)) Then Mainform.GuideStop()

                    If Mainform.NGuideFactorDec.Value > 0.6 Then
                        If (h < TargetX And StarX > TargetX + ArcSec2Pixel(Mainform.NGuideTolDec.Value) Or h > TargetX And StarX < TargetX - ArcSec2Pixel(Mainform.NGuideTolDec.Value)) Then Mainform.GuideStop()
                    End If

                End If
            End If

            ' Between corrections the search follows the star.
            LStarX = StarX : LStarY = StarY

        End If
        GuideCount = GuideCount + 1


    End Sub
    ' ###################################################################
    Private Sub GoToTarget(ByVal fromx As Double, ByVal fromy As Double, ByVal tox As Integer, ByVal toy As Integer, ByVal guidefaktorx As Double, ByVal guidefaktory As Double)

        ' A zero coordinate on either point counts as no position, so no pulse is sent.
        If tox = 0 Or toy = 0 Or fromx = 0 Or fromy = 0 Then Exit Sub

        Dim DirectionX As String
        Dim DirectionY As String

        ' A positive offset means the star lies at a larger coordinate than the target. With fromx
        ' = 105 and tox = 100, distx is 5, the direction is "e", and the status shows the negated
        ' offset.
        Dim distx As Double = fromx - tox
        Dim disty As Double = fromy - toy

        If distx > 0 Then

            DirectionX = "e"
            TssGuideRa.Text = "GX:" & (-distx).ToString(Mask1D) & "px"
            TssGuideRa.Visible = True

        Else

            DirectionX = "w"
            TssGuideRa.Text = "GX:" & (-distx).ToString(Mask1D) & "px"
            TssGuideRa.Visible = True

        End If

        If disty > 0 Then

            DirectionY = "n"
            TssGuideDec.Text = "GY:" & (-disty).ToString(Mask1D) & "px"
            TssGuideDec.Visible = True

        Else

            DirectionY = "s"
            TssGuideDec.Text = "GY:" & (-disty).ToString(Mask1D) & "px"
            TssGuideDec.Visible = True

        End If

        ' Only the magnitude scaled by the axis factor reaches the pulse time: 5 px with factor
        ' 0.8 becomes 4 px, which is then converted to arc seconds and a pulse time.
        distx = Math.Abs(distx) * guidefaktorx
        disty = Math.Abs(disty) * guidefaktory

        Mainform.TssRa.Text = String.Empty : Mainform.TssDec.Text = String.Empty
        Mainform.GuideMove(DirectionX, GuidePulseTime(Pixel2ArcSec(distx)), DirectionY, GuidePulseTime(Pixel2ArcSec(disty)))

    End Sub
    ''' <summary>
    ''' Sorts Filenames in place by padded trailing number. Each entry is prefixed with its
    ''' FilenameNum key, which ends in ":", then the array is sorted, then everything through the
    ''' first colon is stripped. This puts "img9" (key "img000009:") before "img10" ("img000010:").
    ''' </summary>
    Private Sub FilenamesSort()

        Dim i, num As Integer
        Dim SortFilename(Filenames.GetUpperBound(0)) As String
        For i = 0 To Filenames.GetUpperBound(0)
            SortFilename(i) = (FilenameNum(Filenames(i)) & Filenames(i))
        Next
        Array.Sort(SortFilename)
        For i = 0 To Filenames.GetUpperBound(0)
            For num = 0 To Len(SortFilename(i)) - 1
                If SortFilename(i)(num) = ":" Then
                    ' Mid takes the text from just after the colon to the end, which restores the
                    ' original path.
                    Filenames(i) = Mid(SortFilename(i), num + 2, Len(SortFilename(i)) - 1 - num)
                    Exit For
                End If
            Next
        Next

    End Sub
    ' ###################################################################
    Private Function FilenameNum(ByVal f As String) As String

        Dim i As Integer
        Dim Anfang As String = String.Empty
        Dim nummer As Integer
        Dim Rueck As Object
        Dim Name As String = String.Empty
        Dim Ende As String = String.Empty
        ' The six leading zeros let short all-digit names fill six digits: "12" scans only digits,
        ' so nummer stays 6 and the key is "000012:".
        Name = "000000" & Path.GetFileNameWithoutExtension(f)
        nummer = 6
        ' At most seven characters from the end are examined, so nummer never exceeds 6.
        For i = Len(Name) To Len(Name) - 6 Step -1
            If Name(i - 1) < "0" Or Name(i - 1) > "9" Then
                nummer = Len(Name) - i
                Exit For
            End If
        Next i

        ' Rueck is an Object, so Len and Chars are resolved late.
        Rueck = Path.GetFileNameWithoutExtension(f)

        For i = Len(Rueck) - 1 To 0 Step -1
            If Rueck.Chars(i) < "0" Or Rueck.Chars(i) > "9" Then
                Anfang = Mid(Rueck, 1, i + 1)
                Exit For
            End If
        Next
        ' A stem ending in a non-digit gives nummer = 0: "dark" becomes "dark000000:".
        If nummer > 0 Then
            Ende = Anfang & Mid("000000", 1, 6 - nummer) & Mid(Name, Len(Name) - nummer + 1, nummer) & ":"
        Else
            Ende = Anfang & "000000" & ":"
        End If
        Return Ende

    End Function


    Private Sub BFokushilfe_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BFokushilfe.CheckedChanged
        MFokushilfe.Checked = BFokushilfe.Checked
    End Sub
    ''' <summary>
    ''' The menu item and button copy Checked to each other; the copy stops because setting an
    ''' unchanged value raises no further CheckedChanged. Toggling the focus aid re-seeds the star
    ''' search at the target.
    ''' </summary>
    Private Sub MFokushilfe_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MFokushilfe.CheckedChanged
        BFokushilfe.Checked = MFokushilfe.Checked
        LStarX = TargetX : LStarY = TargetY
        Mainform.B_FocusStop.Focus()
        'wenn Fokushilfsstart auch scharfeinstellung mit starten..
        If MFokushilfe.Checked Then
            If PbWebcam.Image Is Nothing = False Then
                ' Measures the star in the current image at once. StarX = 0 afterwards is taken as
                ' no usable star, and the user is asked to mark one.
                AutoGuide(PbWebcam.Image)
                'handelt es sich bei dem gewaehlten stern um einen doch am rand liegenden?
                If StarX = 0 Then Windows.Forms.MessageBox.Show(Mainform.ClLang.Text("SternMarkieren"), Mainform.ClLang.Text("Hinweis"), MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Else
            Mainform.TSS_Message.Text = String.Empty
        End If
        Mainform.FocusTimeFocus()
        PbWebcam.Invalidate()
    End Sub

    Private Sub BFadenkreuz_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BFadenkreuz.CheckedChanged
        MFadenkreuz.Checked = BFadenkreuz.Checked
    End Sub
    ''' <summary>
    ''' Both the preview and the crosshair overlay form repaint, since both draw the crosshair.
    ''' </summary>
    Private Sub MFadenkreuz_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MFadenkreuz.CheckedChanged
        BFadenkreuz.Checked = MFadenkreuz.Checked
        PbWebcam.Invalidate()
        FormFadenkreuz.Invalidate()
    End Sub

    ' Mainform sets MBarlow, while the drawing and the arc-second scale read BBarlow.
    Private Sub BBarlow_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BBarlow.CheckedChanged
        MBarlow.Checked = BBarlow.Checked
    End Sub
    ''' <summary>
    ''' A change repaints both views because the drawing reads BBarlow.
    ''' </summary>
    Private Sub MBarlow_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MBarlow.CheckedChanged
        BBarlow.Checked = MBarlow.Checked
        PbWebcam.Invalidate()
        FormFadenkreuz.Invalidate()
    End Sub

    ' ###################################################################
    Private Function Count2Radius(ByVal count As Single) As Single

        Return Math.Sqrt(count / Math.PI)

    End Function
    ' ###################################################################
    Private Sub PWebcam_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles PWebcam.Scroll

        ' Scrolling repaints only while the focus aid is on.
        If MFokushilfe.Checked Then PbWebcam.Invalidate()

    End Sub
    Private Sub BeendenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BeendenToolStripMenuItem.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Unchecked turns dark subtraction off and disables the capture controls. Checked converts the
    ''' displayed frame to RGB24, keeps it as the dark frame, and switches subtraction on.
    ''' </summary>
    Private Sub BDark_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BDark.Click

        If BDark.Checked = False Then

            MDunkelbildabzugAktiv.Checked = False : BdarkEnable(False)

        Else

            BmpDark = Nothing : MDunkelbildabzugAktiv.Enabled = True : MDunkelbildabzugAktiv.Checked = True : BmpDark = Mainform.ClBmpEd.Bmp2RGB24(BmpDisplay)

        End If

    End Sub
    ''' <summary>
    ''' Setting Checked does not raise Click, so the handler is called directly.
    ''' </summary>
    Private Sub MAktuellesBildAlsDunkelbildVerwenden_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MAktuellesBildAlsDunkelbildVerwenden.Click
        BDark.Checked = True
        BDark_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Makes a picture file the dark frame. Dunkelbildabzug aktiv then takes it away.
    ''' </summary>
    Private Sub MDunkelbildLaden_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MDunkelbildLaden.Click
        OpenFileDialogDark.Filter = Mainform.ClLang.Text("FilterDark")
        If OpenFileDialogDark.ShowDialog = Windows.Forms.DialogResult.OK Then
            Try
                ' The bitmap is converted while its stream is still open, and subtraction is
                ' enabled only after a successful load. Any failure shows an error and leaves the
                ' previous dark frame in place.
                Using bmpStream As New System.IO.FileStream(OpenFileDialogDark.FileName, IO.FileMode.Open, IO.FileAccess.Read)
                    BmpDark = Mainform.ClBmpEd.Bmp2RGB24(New Bitmap(bmpStream))
                End Using
                MDunkelbildabzugAktiv.Enabled = True
            Catch ex As Exception
                MessageBox.Show(Mainform.ClLang.Text("FehlerOpenFile") & " " & OpenFileDialogDark.FileName, Mainform.ClLang.Text("Fehler"), MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If
    End Sub

    Private Sub BdarkEnable(ByVal Ena As Boolean)

        BDark.Enabled = Ena : MAktuellesBildAlsDunkelbildVerwenden.Enabled = Ena

    End Sub
    ''' <summary>
    ''' Returns the star-to-target offset in arc seconds. X is divided by cos(declination) to scale
    ''' RA onto the sky: 10 arcsec at 60 degrees gives 20. At exactly 90 degrees X is set to 0
    ''' instead. Point holds integers, so the results are rounded.
    ''' </summary>
    Public Function GetDistance() As System.Drawing.Point

        Dim Distance As Point
        If Mainform.DeklinationGrad <> 90 Then

            Distance.X = Pixel2ArcSec(StarX - TargetX) / Math.Cos(Mainform.DeklinationGrad * Math.PI / 180)

        Else

            Distance.X = 0

        End If
        Distance.Y = Pixel2ArcSec(StarY - TargetY)
        Return Distance

    End Function
    Private Sub BWebcam_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BWebcam.Click

        MWebcam.Checked = BWebcam.Checked

    End Sub

    ''' <summary>
    ''' Measures the frame rate by running a one-second capture without a file. The frame count from
    ''' the capture status is rounded to a multiple of 5: 28 frames gives (28*1.05+2)/5 = 6.28,
    ''' truncated to 6, which is 30 fps.
    ''' </summary>
    Private Sub FpsCheck()

        Dim capp As New CAPTUREPARMS
        ' Failing to read the setup raises an error to the caller.
        If SendMessage(Me.VideoHandle, WM_CAP_GET_SEQUENCE_SETUP, Len(capp), capp) = 0 Then Err.Raise(-1, "EDWBCStream", "Impossible to get sequence setup.")
        capp.wPercentDropForError = 50
        capp.fCaptureAudio = False
        capp.fAbortLeftMouse = False
        capp.fAbortRightMouse = False
        capp.fYield = False
        capp.wTimeLimit = 1

        capp.fLimitEnabled = True
        SendMessage(Me.VideoHandle, WM_CAP_SET_SEQUENCE_SETUP, Len(capp), capp)
        ' FramesCount is reset, and CaptureCheck stays true for the duration of the capture.
        FramesCount = 0 : CaptureCheck = True
        Try
            SendMessage(VideoHandle, WM_CAP_SEQUENCE_NOFILE, 0, 0)
        Catch ex As Exception
            MessageBox.Show(Mainform.ClLang.Text("VerbindungWebcamProblem"), Mainform.ClLang.Text("Fehler"))
            Me.Fps = 0 : Exit Sub
        End Try

        Try

            Dim ret As Boolean = SendMessage(Me.VideoHandle, WM_CAP_GET_STATUS, Len(lCapStatus), lCapStatus)
            Me.Fps = Int((lCapStatus.dwCurrentVideoFrame * 1.05 + 2) / 5) * 5 / capp.wTimeLimit

        Catch ex As Exception
            ' When reading the status throws, FramesCount is used instead, and only if it is above
            ' zero.
            If FramesCount > 0 Then Me.Fps = Int((FramesCount * 1.05 + 2) / 5) * 5 / capp.wTimeLimit
        End Try


        CaptureCheck = False
        TssFps.Text = Me.Fps.ToString & " fps"
        TssFps.Visible = True


    End Sub

    Private Sub TimerCapture_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerCapture.Tick

        Statusstrip1Update()

    End Sub
    ''' <summary>
    ''' Stores the event and the starting mouse and scroll positions, then starts TimerScroll. When
    ''' the timer fires, it decides between a drag and a click.
    ''' </summary>
    Public Sub PbWebcam_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PbWebcam.MouseDown

        MouseDownEvent = e
        If PbWebcam.Image Is Nothing = False Then
            XMoveStart = MousePosition.X : YMoveStart = MousePosition.Y
            XPosStart = PWebcam.AutoScrollPosition.X : YPosStart = PWebcam.AutoScrollPosition.Y
            TimerScroll.Start()
        End If


    End Sub

    ''' <summary>
    ''' One-shot. If the left button is still held, the press is a drag, and the hand cursor appears
    ''' only when the zoomed image is wider than 640 px. Otherwise the stored event is handled as a
    ''' click.
    ''' </summary>
    Private Sub TimerScroll_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerScroll.Tick

        TimerScroll.Stop()
        If MouseButtons = Windows.Forms.MouseButtons.Left Then
            If PbWebcam.Image.Width * Zoomvalue > 640 Then PbWebcam.Cursor = Cursors.Hand
        Else
            PbMouseClick(MouseDownEvent)
        End If

    End Sub

    ''' <summary>
    ''' Saving is disabled without an image. With an image and the webcam on, the current enabled
    ''' state is left unchanged.
    ''' </summary>
    Private Sub DateiToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DateiToolStripMenuItem.Click

        If PbWebcam.Image Is Nothing Then
            MSpeichern.Enabled = False : MSpeichernunter.Enabled = False
        Else
            If MWebcam.Checked = False Then
                MSpeichern.Enabled = True : MSpeichernunter.Enabled = True
            End If
        End If

    End Sub

    ''' <summary>
    ''' One-shot step of a panorama. Index 0 ends it and restores the recording controls. Otherwise
    ''' the next picture or video starts.
    ''' </summary>
    Private Sub TimerPano_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerPano.Tick

        TimerPano.Stop()

        If Mainform.CbPano.SelectedIndex > 0 Then
            If PanoPic Then
                ' Clearing and setting CbLzb again makes its CheckedChanged handlers run twice
                ' before the next picture.
                If Mainform.CbLzb.Checked Then Mainform.CbLzb.Checked = False : Mainform.CbLzb.Checked = True
                VRecPicStart()
            Else

                VRecVidStart()

            End If

        Else

            If PanoPic Then
                VRecPicEnable()

            Else

                VRecVidStopAll()
                VrecVidEnable(True)

            End If

        End If

    End Sub

    ''' <summary>
    ''' The overlays are positioned before they are shown, and the focus aid is turned off while
    ''' they are visible.
    ''' </summary>
    Private Sub FormFadenkreuzShow()
        FadenkreuzMove()
        FormFadenkreuz.Show()
        MFokushilfe.Checked = False : FadenkreuzInvMove() : FormFadenkreuzInv.Show()
    End Sub


    ''' <summary>
    ''' Keeps both overlay forms aligned with this window when it moves.
    ''' </summary>
    Private Sub FormWebcam_Move(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Move
        FadenkreuzMove()
        FadenkreuzInvMove()
    End Sub
    Private Sub FadenkreuzClose()
        Try
            FormFadenkreuz.Close()
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Places the crosshair overlay at the form's position, shifted by the preview's offset plus
    ''' fixed amounts, and sizes it to the preview. FadenkreuzInvMove uses the same offset but the
    ''' whole form's size.
    ''' </summary>
    Private Sub FadenkreuzMove()
        Dim Marker As New Rectangle
        FormFadenkreuz.StartPosition = FormStartPosition.Manual
        Marker = Me.Bounds
        Marker.Width = PbPreview.Width
        Marker.Height = PbPreview.Height
        Marker.Offset(PbPreview.Left + 5, PbPreview.Top + 31)
        FormFadenkreuz.Bounds = (Marker)

    End Sub
    Private Sub FadenkreuzInvMove()
        Dim Marker As New Rectangle
        FormFadenkreuzInv.StartPosition = FormStartPosition.Manual
        Marker = Me.Bounds
        Marker.Width = Me.Width
        Marker.Height = Me.Height
        Marker.Offset(PbPreview.Left + 5, PbPreview.Top + 31)
        FormFadenkreuzInv.Bounds = (Marker)

    End Sub

    Private Sub FormWebcam_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.MouseEnter, PWebcam.MouseEnter, PbWebcam.MouseEnter, MenuStrip1.MouseEnter, ToolStrip1.MouseEnter

        If Not FormPecLog.Visible And Not Mainform.MKamera2.Checked And Not Mainform.MPlanetarium.Checked And Not Mainform.MSkyMap.Checked And Not DeleteActive And Not FormLog.Visible Then

        End If

        PbWebcam.Cursor = CursorCross()

    End Sub

    ''' <summary>
    ''' Loaded once from file by CursorCross and then reused.
    ''' </summary>
    Private CursorCrossCache As Cursor

    ''' <summary>The crosshair cursor, read from the program directory on first use.</summary>
    Private Function CursorCross() As Cursor
        If CursorCrossCache Is Nothing Then CursorCrossCache = New Cursor(Mainform.FokuspokusDirectory & "\CursorCross.cur")
        Return CursorCrossCache
    End Function

    Private Sub NPixel_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NPixel.ValueChanged
        PbWebcam.Invalidate()
        FormFadenkreuz.Invalidate()
    End Sub

    ''' <summary>
    ''' The B zoom items copy BZoom's colour, not MZoom's.
    ''' </summary>
    Private Sub MZoom_ForeColorChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MZoom.ForeColorChanged
        MZoom025.ForeColor = MZoom.ForeColor
        MZoom050.ForeColor = MZoom.ForeColor
        MZoom100.ForeColor = MZoom.ForeColor
        MZoom200.ForeColor = MZoom.ForeColor
        MZoom400.ForeColor = MZoom.ForeColor
        BZoom025.ForeColor = BZoom.ForeColor
        BZoom050.ForeColor = BZoom.ForeColor
        BZoom100.ForeColor = BZoom.ForeColor
        BZoom200.ForeColor = BZoom.ForeColor
        BZoom400.ForeColor = BZoom.ForeColor
        MAktuellesBildAlsDunkelbildVerwenden.ForeColor = MZoom.ForeColor
        MDunkelbildLaden.ForeColor = MZoom.ForeColor
        MDunkelbildabzugAktiv.ForeColor = MZoom.ForeColor
    End Sub
    Private Sub MZoom_BackColorChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MZoom.BackColorChanged
        MZoom025.BackColor = MZoom.BackColor
        MZoom050.BackColor = MZoom.BackColor
        MZoom100.BackColor = MZoom.BackColor
        MZoom200.BackColor = MZoom.BackColor
        MZoom400.BackColor = MZoom.BackColor
        BZoom025.BackColor = BZoom.BackColor
        BZoom050.BackColor = BZoom.BackColor
        BZoom100.BackColor = BZoom.BackColor
        BZoom200.BackColor = BZoom.BackColor
        BZoom400.BackColor = BZoom.BackColor
        MAktuellesBildAlsDunkelbildVerwenden.BackColor = MZoom.BackColor
        MDunkelbildLaden.BackColor = MZoom.BackColor
        MDunkelbildabzugAktiv.BackColor = MZoom.BackColor
    End Sub

    Private Sub PbWebcam_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles PbWebcam.MouseLeave
        Me.Cursor = Cursors.Arrow
    End Sub
    ''' <summary>
    ''' A renamed file is opened when it has a camera raw or jpg extension. TimerCanon is stopped
    ''' first, so it does not also open a file. EXIF is updated only when the rename changed the
    ''' extension, and any error is shown in a message box.
    ''' </summary>
    Private Sub FileSystemWatcher_Renamed(ByVal sender As Object, ByVal e As System.IO.RenamedEventArgs) Handles FileSystemWatcher.Renamed

        TimerCanon.Stop()
        Try
            Select Case Path.GetExtension(e.FullPath).ToLower
                Case ".crw", ".cr2", ".jpg", ".nef"
                    RawRequested = True
                    FormLog.AddLogFilename(e.FullPath)
                    OpenFile(e.FullPath)
                    If Path.GetExtension(e.FullPath) <> Path.GetExtension(e.OldFullPath) Then ExifUpdate(e.FullPath)
                    OpenFileDialog.FileName = e.FullPath
            End Select

        Catch ex As Exception

            MessageBox.Show(ex.ToString, "FileWatcher Problem")

        End Try

    End Sub
    ''' <summary>
    ''' Settings are written only while the form is visible. Kamera2Tag selects which setting is
    ''' stored.
    ''' </summary>
    Private Sub NBrennweite_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NBrennweite.ValueChanged
        'hier bei Veraenderung der Brennweite Fadenkreuz anzeigen
        If Me.Visible Then
            If Me.Tag <> Kamera2Tag Then
                My.Settings.Brennweite = NBrennweite.Value
            Else
                My.Settings.Brennweite2 = CInt(NBrennweite.Value)
            End If
        End If
        PbWebcam.Invalidate()
        FormFadenkreuz.Invalidate()
    End Sub

    ''' <summary>
    ''' One-shot. Picks the file with the newest creation time after a fixed cutoff in the watched
    ''' folder, and opens it only if it is .crw or .cr2. Filenames is replaced with the folder
    ''' listing as a side effect.
    ''' </summary>
    Private Sub TimerCanon_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerCanon.Tick

        TimerCanon.Stop()
        Dim NewestFilename As String
        Dim DateiInfo As FileInfo
        Dim Filename As String
        Dim CreationDate As DateTime
        Filename = FileSystemWatcher.Path
        Filenames = Directory.GetFiles(Filename)
        NewestFilename = String.Empty
        CreationDate = New Date(2008, 1, 1, 1, 1, 1)
        For Each Filename In Filenames

            DateiInfo = New FileInfo(Filename)
            If DateiInfo.CreationTime > CreationDate Then

                CreationDate = DateiInfo.CreationTime
                NewestFilename = Filename

            End If

        Next
        ' raus finden ob auch cr2 oder crw angekommen sind
        If NewestFilename <> String.Empty AndAlso (Path.GetExtension(NewestFilename).ToLower = ".crw" Or Path.GetExtension(NewestFilename).ToLower = ".cr2") Then
            FormLog.AddLogFilename(NewestFilename)
            OpenFile(NewestFilename)
            ExifUpdate(NewestFilename)
            OpenFileDialog.FileName = NewestFilename
        End If

    End Sub

    ''' <summary>
    ''' Mainform handles the key first; Delete then removes the current file.
    ''' </summary>
    Private Sub FormWebcam_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Mainform.FokusKeyCode(e)
        Select Case e.KeyCode

            Case e.KeyCode.Delete
                DeleteCurrentFile()

        End Select
    End Sub

    Private Sub Ts1200_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
     Ts1200.Click, Ts500.Click, Ts300.Click, Ts200.Click, Ts135.Click, Ts50.Click, Ts35.Click, Ts24.Click
        ' Each preset's text must parse as an integer focal length.
        NBrennweite.Value = Integer.Parse(sender.text)
    End Sub

    Private Sub ContextMenueClose_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmBrennweite.MouseLeave, CmPixel.MouseLeave
        ' Late-bound Close, so it works for either context menu.
        sender.Close()
    End Sub

End Class
