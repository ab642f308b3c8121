' Runs a video-capture window for the webcam form and draws the guiding overlays on its picture.
' The capture window is created, queried and disconnected through SendMessage capture messages,
' and single frames are fetched by copying them to the clipboard. Zoom changes set Zoomvalue
' first, then resize PbWebcam, then re-centre the scroll panel and decide whether searching is
' offered. The paint handler reads Zoomvalue together with the shared target and star coordinates.
' It draws the crosshair rings, the target and star markers, the guide and tolerance boxes and a
' magnified focus inset.
Imports System.IO
Imports System.Runtime.InteropServices
Imports System.Math
Imports System.Threading
Imports Fokuspokus.Funktionen_Sonstige_Hilfsmittel
Imports Fokuspokus.Funktionen_Umrechnung
Imports System.Drawing.Imaging

Partial Public Class FormWebcam
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Asks for the path in two calls: one with a zero-size buffer to get the length, then one that
    ''' fills a buffer of Length - 1 spaces. If Length is 0, Space(-1) throws, and any exception
    ''' returns the input path unchanged.
    ''' </summary>
    Public Function GetShortPathname(ByVal LongPathName As String) As String
        Dim ShortPath As String
        Dim Length As Integer
        Dim Buffer As String = String.Empty

        ShortPath = LongPathName
        Try
            Length = PInvokeGetShortPathName(LongPathName, Buffer, 0)
            Buffer = Space(Length - 1)
            PInvokeGetShortPathName(LongPathName, Buffer, Length)
            ShortPath = Buffer
        Catch ex As Exception
        End Try
        Return ShortPath
    End Function

    ''' <summary>
    ''' Uses the same two-call length query as GetShortPathname, and falls back to the given path on
    ''' any exception.
    ''' </summary>
    Public Function GetLongPathname(ByVal ShortPathName As String) As String
        Dim LongPath As String
        Dim Length As Integer
        Dim Buffer As String = String.Empty

        LongPath = ShortPathName
        Try
            Length = PInvokeGetLongPathName(ShortPathName, Buffer, 0)
            Buffer = Space(Length - 1)
            PInvokeGetLongPathName(ShortPathName, Buffer, Length)
            LongPath = Buffer
        Catch ex As Exception
        End Try
        Return LongPath
    End Function

    Private Sub FormWebcam_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load

        ' Searching needs the mount's serial port, so the search items start disabled when that
        ' port is closed; previous/next picture start disabled in any case.
        If Mainform.SerialPortMont.IsOpen = True Then
            MSuchen.Enabled = True
            MSuchenBeenden.Enabled = True
        Else
            MSuchen.Enabled = False
            MSuchenBeenden.Enabled = False
        End If
        MGetPrevPic.Enabled = False
        MGetNextPic.Enabled = False


        MeText = Text
        ' PbWebcam is parented to the panel PWebcam, so the panel's scrolling moves the picture,
        ' which Scroll_Mitte relies on.
        PbPreview.Parent = Me
        PWebcam.Parent = Me
        PbWebcam.Parent = PWebcam

        ' Places the preview 2 pixels below the focal-length control, with the panel one pixel
        ' lower.
        PbPreview.Location = New Point(0, NBrennweite.Location.Y + NBrennweite.Height + 2)
        PWebcam.Location = New Point(PbPreview.Location.X, PbPreview.Location.Y + 1)
        PbWebcam.Location = New Point(0, 0)

        If Me.Tag = Kamera2Tag Then
            LbDeklination.Visible = False
            NDeklination.Visible = False
        End If


    End Sub

    ' Schließt die Bildfenster und setzt die Kamerasteuerungen zurück
    Private Sub FormWebam_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Dim nCameraID As Integer = 0

        If MWebcam.Checked Then
            ' Camera 0 is disconnected only if the webcam is currently running.
            Disconnect(VideoHandle, nCameraID)
        End If

        FileSystemWatcher.EnableRaisingEvents = False
        MDslrExt.Checked = False
        MWebcamExt.Checked = False
        MBeobachten.Checked = False

        ' Only the primary instance resets the main form's webcam and related checkboxes; the
        ' second-camera instance clears just MKamera2.
        If Me.Tag <> Kamera2Tag Then
            Mainform.BWebcam.Checked = False
            Mainform.MWebcam.Checked = False
            Mainform.CbLzb.Checked = False
        End If

        If Me.Tag = Kamera2Tag Then Mainform.MKamera2.Checked = False

    End Sub

    Public Function CreateCaptureWindow(ByRef hWndParent As IntPtr, Optional ByRef x As Integer = 0, Optional ByRef y As Integer = 0, Optional ByRef nWidth As Integer = 640, Optional ByRef nHeight As Integer = 480, Optional ByRef nCameraID As Integer = 0) As IntPtr
        Dim hWndC As IntPtr
        Dim bSuccess As Boolean

        ' Creates the capture window as a child of hWndParent, at the given position and size.
        hWndC = capCreateCaptureWindow("Video", &H50000000, x, y, nWidth, nHeight, hWndParent, 1)

        bSuccess = SendMessage(hWndC, WM_CAP_DRIVER_CONNECT, nCameraID, 0)

        ' Or evaluates both sides. On failure the handle becomes 0 and MWebcam is unchecked, but
        ' the preview messages below are still sent with that handle.
        If bSuccess = False Or hWndC = 0 Then
            MessageBox.Show(Mainform.ClLang.Text("VerbindungWebcamProblem"), Mainform.ClLang.Text("Fehler"), MessageBoxButtons.OK, MessageBoxIcon.Hand)
            hWndC = 0
            MWebcam.Checked = False
        End If

        ' Preview rate of 10 ms per frame, then overlay and preview are both switched on.
        SendMessage(hWndC, WM_CAP_SET_PREVIEWRATE, 10, 0)

        SendMessage(hWndC, WM_CAP_SET_OVERLAY, 1, 0)  ' Overlay set.
        SendMessage(hWndC, WM_CAP_SET_PREVIEW, 1, 0)  ' Preview Enabled.

        ' The format and compression dialogs are offered only when a capture window exists;
        ' Disconnect disables them again.
        If hWndC = 0 Then
            MVideokomprimierung.Enabled = False
            MVideoformat.Enabled = False
        Else
            MVideokomprimierung.Enabled = True
            MVideoformat.Enabled = True
        End If

        ' Fills lCapStatus with the driver status, using its marshalled size. A failed query
        ' raises an error instead of returning the handle.
        If hWndC <> 0 AndAlso SendMessage(hWndC, WM_CAP_GET_STATUS, Marshal.SizeOf(lCapStatus), lCapStatus) = False Then
            Err.Raise(-1, "EDWCStream", "Unable to get Status")
        End If

        Return hWndC
    End Function
    ''' <summary>
    ''' Clears the clipboard first, so GetImage returns Nothing rather than an older picture when
    ''' the copy message puts no frame there. Exceptions from the clear or the copy are ignored.
    ''' </summary>
    Public Function CapturePicture(ByRef nCaptureHandle As IntPtr) As Image
        Try
            My.Computer.Clipboard.Clear()

            SendMessage(nCaptureHandle, WM_CAP_EDIT_COPY, 0, 0)
        Catch ex As Exception
        End Try

        Return My.Computer.Clipboard.GetImage()
    End Function

    Public Sub Disconnect(ByRef nCaptureHandle As IntPtr, Optional ByRef nCameraID As Integer = 0)

        SendMessage(nCaptureHandle, WM_CAP_DRIVER_DISCONNECT, nCameraID, 0)
        MVideokomprimierung.Enabled = False
        MVideoformat.Enabled = False


    End Sub

    Private Sub BVideoformat_Click(sender As Object, e As EventArgs) Handles MVideoformat.Click

        ' After the format dialog, MWebcam is unchecked and rechecked, so whatever reacts to its
        ' Checked state sees an off/on cycle.
        SendMessage(VideoHandle, WM_CAP_DLG_VIDEOFORMAT, 0, 0)
        MWebcam.Checked = False
        MWebcam.Checked = True
    End Sub
    Private Sub BVideosource_Click(sender As Object, e As EventArgs) Handles BVideoquelle.Click, MVideoquelle.Click
        SendMessage(VideoHandle, WM_CAP_DLG_VIDEOSOURCE, 0, 0)
        ' FpsCheck runs after the source dialog, whose settings may have changed.
        FpsCheck()
    End Sub
    Private Sub BCompression_Click(sender As Object, e As EventArgs) Handles MVideokomprimierung.Click
        SendMessage(VideoHandle, WM_CAP_DLG_VIDEOCOMPRESSION, 0, 0)
    End Sub


    ''' <summary>
    ''' Takes a percentage such as "200%" or 200, checks only the matching zoom items of menu and
    ''' toolbar, and resizes the picture.
    ''' </summary>
    Public Sub ZoomValueChange(ByVal value As String)
        ' Val reads the leading number, so "200%" gives 200 and Zoomvalue 2. The check mark
        ' matches the three-digit name suffix: 25 becomes "025" and checks MZoom025 and BZoom025.
        ' A value such as 150 leaves every item unchecked.
        Dim Percent As Integer = Val(value)
        Zoomvalue = Percent / 100
        For Each Item As ToolStripMenuItem In New ToolStripMenuItem() {MZoom025, MZoom050, MZoom100, MZoom200, MZoom400, BZoom025, BZoom050, BZoom100, BZoom200, BZoom400}
            Item.Checked = Item.Name.EndsWith(Percent.ToString("000"))
        Next
        BZoom.Text = Percent.ToString & "%"
        ZoomValueChanged()
    End Sub

    Private Sub MZoom025_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MZoom025.Click, MZoom050.Click, MZoom100.Click, MZoom200.Click, MZoom400.Click, BZoom025.Click, BZoom050.Click, BZoom100.Click, BZoom200.Click, BZoom400.Click
        ' The clicked item's text is passed on, so it must start with its percentage.
        ZoomValueChange(sender.Text)
    End Sub

    ' The toolbar buttons of next/previous picture and of the search follow their menu items.
    Private Sub MGetNextPic_EnabledChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MGetNextPic.EnabledChanged, MGetPrevPic.EnabledChanged, MSuchen.EnabledChanged, MSuchenBeenden.EnabledChanged
        BGetNextPic.Enabled = MGetNextPic.Enabled
        BGetPrevPic.Enabled = MGetPrevPic.Enabled
        BSuchen.Enabled = MSuchen.Enabled
        BSuchenBeenden.Enabled = MSuchenBeenden.Enabled
    End Sub

    Private Sub ZoomValueChanged()
        ' The box is hidden while resizing and shown again afterwards. Its size is zoom times the
        ' image size, e.g. 640×480 at zoom 2 gives 1280×960, or zoom times 640×480 when no image
        ' is loaded.
        PbWebcam.Visible = False
        If PbWebcam.Image IsNot Nothing Then
            PbWebcam.Width = Zoomvalue * PbWebcam.Image.Width
            PbWebcam.Height = Zoomvalue * PbWebcam.Image.Height
            PbWebcam.SizeMode = PictureBoxSizeMode.Zoom
        Else

            PbWebcam.Width = Zoomvalue * 640
            PbWebcam.Height = Zoomvalue * 480
        End If
        PbWebcam.SizeMode = PictureBoxSizeMode.Zoom
        PbWebcam.Visible = True
        ' Re-centring must follow the resize, because it reads the new picture size.
        Scroll_Mitte()
    End Sub
    Private Sub Scroll_Mitte()
        Dim Autoscroll As New Point

        ' Scrolls so that the picture centre lies at the panel centre. Example: picture 1280 wide
        ' in a 600-wide panel gives X = 640 - 300 = 340.
        Autoscroll.X = PbWebcam.Width / 2 - PWebcam.Width / 2
        Autoscroll.Y = PbWebcam.Height / 2 - PWebcam.Height / 2

        PWebcam.AutoScrollPosition = Autoscroll

        ' Searching is offered only at zoom 1, while no file is open and the mount's port is open.
        If Zoomvalue = 1 And OpenFileDialog.FileName = String.Empty And Mainform.SerialPortMont.IsOpen Then
            MSuchen.Enabled = True
            MSuchenBeenden.Enabled = True
        Else
            MSuchen.Enabled = False
            MSuchenBeenden.Enabled = False
        End If
    End Sub
    Public Sub PbWebcam_Paint(sender As Object, e As PaintEventArgs) Handles PbWebcam.Paint

        ' Nothing is drawn over an empty box.
        If PbWebcam.Image Is Nothing Then Exit Sub


        Dim CircleSizeX, CircleSizeY As Integer



        Dim xm, ym As Integer
        Dim circlesize As Integer
        Dim circlex, circley, Raster As Integer

        'Kreis um Fadenkreuz
        If BmpDisplay IsNot Nothing Then
            ' xm and ym are the picture centre in zoomed display pixels, taken from BmpDisplay
            ' when it exists and otherwise from the shown image.
            xm = BmpDisplay.Width * Zoomvalue / 2
            ym = BmpDisplay.Height * Zoomvalue / 2
        ElseIf PbWebcam.Image IsNot Nothing Then
            xm = PbWebcam.Image.Width * Zoomvalue / 2
            ym = PbWebcam.Image.Height * Zoomvalue / 2
        Else
            xm = 640 / 2
            ym = 480 / 2
        End If

        ' While Oldxm is 0, the target and the guide-star box are placed at the image centre in
        ' unzoomed pixels. For a 640×480 image at zoom 2, xm = 640 and TargetX = 320. Oldxm then
        ' stores xm.
        If Oldxm = 0 Then
            TargetX = xm / Zoomvalue
            TargetY = ym / Zoomvalue
            LStarX = TargetX
            LStarY = TargetY
            Oldxm = xm
        End If

        'Mittlerer Vergrößerungsfaktor Barlowlinse
        If MFadenkreuz.Checked And (xm > 0 Or ym > 0) Then
            Dim Barlow As Double = 1
            If BBarlow.Checked = True Then
                Barlow = My.Settings.Barlow
            End If
            ' The crosshair lines run across the full zoomed picture, 2 * xm by 2 * ym.
            e.Graphics.DrawLine(Pens.Red, 0, ym, 2 * xm, ym)
            e.Graphics.DrawLine(Pens.Red, xm, 0, xm, 2 * ym)
            Dim PenKreis = New Pen(Color.Red, 1)
            PenKreis.DashStyle = Drawing2D.DashStyle.Dash
            PenKreis.DashPattern = New Single() {25, 25}
            Dim oFont As New Font("Arial", 8.5F)

            Do
                ' Each ring adds 72000 / focal length / Barlow arcseconds; for focal length 1000
                ' without Barlow, rings lie at 72, 144, 216 and so on. Radii come from
                ' ArcSec2Pixel. Rings stop once the radius reaches ym, and each label shows Raster
                ' / Zoomvalue.
                Raster += ((72000 / NBrennweite.Value)) / Barlow
                CircleSizeX = ArcSec2Pixel(Raster)
                CircleSizeY = ArcSec2Pixel(Raster)


                e.Graphics.DrawEllipse(PenKreis, xm - CircleSizeX, ym - CircleSizeY, 2 * CircleSizeX, 2 * CircleSizeY)
                e.Graphics.DrawString((Raster / Zoomvalue).ToString, oFont, Brushes.Red, xm + CircleSizeX, ym)
                e.Graphics.DrawString((Raster / Zoomvalue).ToString, oFont, Brushes.Red, xm - CircleSizeX, ym)
                e.Graphics.DrawString((Raster / Zoomvalue).ToString, oFont, Brushes.Red, xm, ym + CircleSizeY)
                e.Graphics.DrawString((Raster / Zoomvalue).ToString, oFont, Brushes.Red, xm, ym - CircleSizeY)

            Loop Until CircleSizeY >= ym
            PenKreis.Dispose()
            oFont.Dispose()
        End If
        'Kreis um Fadenkreuz--end
        If xm > 0 Or ym > 0 Then
            ' blue circle around target 
            Dim Pen5 = New Pen(Color.Blue, 2)
            ' The target circle keeps a 5-pixel radius at every zoom, while its centre is TargetX
            ' and TargetY scaled by zoom.
            circlesize = 5  ' 5 Pixel
            circlex = TargetX * Zoomvalue
            circley = TargetY * Zoomvalue
            e.Graphics.DrawEllipse(Pen5, circlex - circlesize, circley - circlesize, 2 * circlesize, 2 * circlesize)
            Pen5.Dispose()
        End If

        'Star
        If Me.Tag <> Kamera2Tag Then
            ' Star and guide markers are drawn only in the primary instance, and only with exact
            ' guiding or the focus aid on.
            If Mainform.CbGuideExact.Checked Or MFokushilfe.Checked Then
                ' A star is drawn only when at least one of its coordinates is nonzero; its
                ' 7-pixel radius scales with zoom.
                If StarX > 0 Or StarY > 0 Then
                    Dim Pen7 = New Pen(Color.Yellow, 1)
                    circlesize = 7 * Zoomvalue  ' 7 Pixel
                    circlex = StarX * Zoomvalue
                    circley = StarY * Zoomvalue
                    e.Graphics.DrawEllipse(Pen7, circlex - circlesize, circley - circlesize, 2 * circlesize, 2 * circlesize)
                    Pen7.Dispose()
                End If
                ' Blue Rectangle Guidestar
                Dim Pen9 = New Pen(Color.Blue, 1)
                ' The guide box's half-side is the guide radius converted to pixels and zoomed,
                ' centred on LStarX and LStarY.
                circlesize = ArcSec2Pixel(Mainform.NGuideRadius.Value) * Zoomvalue
                circlex = LStarX * Zoomvalue
                circley = LStarY * Zoomvalue
                e.Graphics.DrawRectangle(Pen9, circlex - circlesize, circley - circlesize, 2 * circlesize, 2 * circlesize)
                Pen9.Dispose()

                'Tolleranzbereich
                If Mainform.CbGuideExact.Checked AndAlso (Mainform.NGuideTolRa.Value > 0 Or Mainform.NGuideTolDec.Value > 0) AndAlso (circlex > 0 Or circley > 0) Then
                    Dim PenTol = New Pen(Color.LightGreen, 1)
                    ' Here zoom multiplies the arcsecond tolerance before conversion, whereas the
                    ' guide box multiplies after it.
                    Dim TolX As Integer = ArcSec2Pixel(Mainform.NGuideTolRa.Value * Zoomvalue)
                    Dim TolY As Integer = ArcSec2Pixel(Mainform.NGuideTolDec.Value * Zoomvalue)

                    circlex = TargetX * Zoomvalue
                    circley = TargetY * Zoomvalue

                    ' With CBDrehung checked, the RA and Dec extents trade axes.
                    If Mainform.CBDrehung.Checked = False Then
                        e.Graphics.DrawRectangle(PenTol, circlex - TolX, circley - TolY, 2 * TolX, 2 * TolY)
                    Else
                        e.Graphics.DrawRectangle(PenTol, circlex - TolY, circley - TolX, 2 * TolY, 2 * TolX)
                    End If
                    PenTol.Dispose()

                End If
            End If

            ' circlex and circley hold the target when the tolerance box was drawn, and otherwise
            ' the guide-box centre.
            If MFokushilfe.Checked AndAlso (circlex > 0 And circley > 0) Then
                Dim halbeSeitenlänge As Integer = 15
                ' AutoScrollPosition is negative while scrolled, so negating it gives the visible
                ' top-left corner of the picture. The inset therefore stays in view while
                ' scrolling.
                Dim ScrollbarHScrolledDistance As Integer = 0 - PWebcam.AutoScrollPosition.X
                Dim ScrollbarVScrolledDistance As Integer = 0 - PWebcam.AutoScrollPosition.Y
                ' Takes a 30×30 square of unzoomed image pixels around that point and draws it at
                ' 120×120, four times larger.
                Dim QuellBereich As RectangleF = New RectangleF((circlex / Zoomvalue - halbeSeitenlänge), ((circley / Zoomvalue) - halbeSeitenlänge), (2 * halbeSeitenlänge), (2 * halbeSeitenlänge))
                Dim ZielBereich As RectangleF = New RectangleF(ScrollbarHScrolledDistance, ScrollbarVScrolledDistance, 8 * halbeSeitenlänge, 8 * halbeSeitenlänge)
                Dim Pen6 = New Pen(Color.Gold)

                e.Graphics.DrawImage(PbWebcam.Image, ZielBereich, QuellBereich, GraphicsUnit.Pixel)

                ' The gold frame is one pixel wider than the inset, so it encloses its edge.
                e.Graphics.DrawRectangle(Pen6, ScrollbarHScrolledDistance, ScrollbarVScrolledDistance, 8 * halbeSeitenlänge + 1, 8 * halbeSeitenlänge + 1)
                Pen6.Dispose()

            End If
        End If
    End Sub
End Class
