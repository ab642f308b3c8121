' Handles the main form's pop-up value menus, its menu colouring and camera-source choice, opens a
' sky map in a browser, sends mount commands over a serial port, and draws a scrolling guide-error
' graph. Preset menu items carry their value as their text, and click handlers parse that text
' into the matching field. Lx200_Send filters and rewrites outgoing commands by mount model. For
' timed guide pulses without pulse guiding, it starts one of four direction timers, and each Tick
' handler sends the matching stop command back through Lx200_Send. DrawGuideImage paints one
' column per call into the bitmap that InitGuideImage replaces whenever the scale changes.
Option Explicit On
Imports System.Globalization

Partial Public Class Mainform
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Toggles the control's attached menu on a left click: an open menu is hidden, otherwise it
    ''' opens just below the control. Because sender is Object, every listed control must expose
    ''' ContextMenuStrip, Value and Height at run time.
    ''' </summary>
    Private Sub ContextMenuShowOn_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles N_GuideWidth.MouseClick, NVrecNrPic.MouseClick, NVRecNrFrame.MouseClick, NLzbTime.MouseClick, NGuideRadius.MouseClick, NGuideNumPics.MouseClick, N_Focustime.MouseClick, NDslrPic.MouseClick, NDslrSaveTime.MouseClick, NDslrTime.MouseClick
        If sender.contextmenustrip IsNot Nothing And e.Button = MouseButtons.Left Then
            If sender.contextmenustrip.visible = True Then
                sender.contextmenustrip.hide()
            Else
                sender.contextmenustrip.show(sender, 0, sender.Height)
                ' Highlights the item whose text equals the current value, e.g. value 20 selects
                ' the item "20". Any failure in this late-bound search is swallowed, leaving the
                ' menu open with nothing selected.
                Try
                    For i As Integer = 0 To sender.contextmenustrip.items.count - 1
                        If sender.contextmenustrip.items(i).text = sender.value.ToString Then
                            sender.contextmenustrip.items(i).select()
                            Exit For
                        End If
                    Next
                Catch ex As Exception
                End Try
            End If
        End If
    End Sub

    ''' <summary>
    ''' The item's text is the value, so clicking "30" sets the field to 30. Integer.Parse throws if
    ''' the text is not a plain integer.
    ''' </summary>
    Private Sub CmDslrSaveTime_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmDslrSaveTime5.Click, CmDslrSaveTime10.Click, CmDslrSaveTime20.Click, CmDslrSaveTime30.Click, CmDslrSaveTime60.Click
        Me.NDslrSaveTime.Value = Integer.Parse(sender.text)
    End Sub

    ''' <summary>
    ''' Closes a menu once the pointer leaves it, so menus opened by the click handler behave as
    ''' hover pop-ups.
    ''' </summary>
    Private Sub ContextMenuClose_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmLzbTime.MouseLeave, CmVrecNrPic.MouseLeave, CmVRecNrFrame.MouseLeave, CmDslrPic.MouseLeave, CmDslrTime.MouseLeave, CmDslrSaveTime.MouseLeave, CmGuideNumPics.MouseLeave, CmGuideRadius.MouseLeave, CmFocusTime.MouseLeave, CmGuideWidth.MouseLeave
        sender.close()
    End Sub

    ''' <summary>
    ''' Uses the same text-as-value pattern as the save-time handler, here for the number of guide
    ''' pictures.
    ''' </summary>
    Private Sub CmGuidenumPics1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmGuidenumPics1.Click, CmGuidenumPics5.Click, CmGuidenumPics10.Click, CmGuidenumPics20.Click, CmGuidenumPics30.Click, CmGuidenumPics2.Click, CmGuidenumPics15.Click, CmGuidenumPics45.Click
        Me.NGuideNumPics.Value = Integer.Parse(sender.text)
    End Sub

    ''' <summary>
    ''' Uses the same text-as-value pattern for the guide radius.
    ''' </summary>
    Private Sub CmGuideRadius10_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmGuideRadius10.Click, CmGuideRadius20.Click, CmGuideRadius40.Click, CmGuideRadius30.Click, CmGuideRadius50.Click, CmGuideRadius60.Click, CmGuideRadius70.Click, CmGuideRadius80.Click, CmGuideRadius90.Click
        Me.NGuideRadius.Value = Integer.Parse(sender.text)
    End Sub

    ''' <summary>
    ''' While a top menu is open, its header text takes the form's background colour, and
    ''' DropDownClosed restores ForeColor. The sky map entry is shown only if a network is reported,
    ''' checked again on each opening.
    ''' </summary>
    Private Sub DropDownOpening(ByVal sender As Object, ByVal e As System.EventArgs) Handles MBearbeiten.DropDownOpening, MAnzeige.DropDownOpening
        sender.forecolor = BackColor
        If My.Computer.Network.IsAvailable Then MSkyMap.Visible = True Else MSkyMap.Visible = False
    End Sub

    Private Sub DropDownClosed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MBearbeiten.DropDownClosed, MAnzeige.DropDownClosed
        sender.forecolor = ForeColor
    End Sub

    ''' <summary>
    ''' Also copies the chosen preset into oldtime before it is written to the focus time field.
    ''' </summary>
    Private Sub CmFocusTime64_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmFocusTime64.Click, CmFocusTime128.Click, CmFocusTime256.Click, CmFocusTime512.Click, CmFocusTime1024.Click, CmFocusTime2048.Click, CmFocusTime4096.Click
        Dim i As Integer
        i = Integer.Parse(sender.text)
        oldtime = i
        Me.N_Focustime.Value = i
    End Sub

    ''' <summary>
    ''' Also copies the chosen preset into oldwidth before it is written to the guide width field.
    ''' </summary>
    Private Sub CmGuideWidth8_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmGuideWidth8.Click, CmGuideWidth16.Click, CmGuideWidth32.Click, CmGuideWidth64.Click, CmGuideWidth128.Click, CmGuideWidth256.Click, CmGuideWidth512.Click, CmGuideWidth1024.Click, CmGuideWidth2048.Click, CmGuideWidth4096.Click
        Dim i As Integer
        i = Integer.Parse(sender.text)
        oldwidth = i
        Me.N_GuideWidth.Value = i
    End Sub

    ''' <summary>
    ''' Gives the log window the main form's left edge and its own size, with its top 25 pixels
    ''' above the main form's bottom edge. For example, a form at Y=100 with height 600 puts the log
    ''' at Y=675. The log is then coloured and shown modally.
    ''' </summary>
    Private Sub MLog_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MLog.Click, BLog.Click
        Dim r As New Rectangle
        r = Bounds
        r.Width = FormLog.Width
        r.Height = FormLog.Height
        r.Offset(0, Height() - 25)
        FormLog.Bounds = r
        SetColor(FormLog)
        FormLog.ShowDialog()
    End Sub

    ''' <summary>
    ''' Index 0 clears all source items. Indices 1–3 check BWebcam and select MDslrExt, MWebcamExt
    ''' or MBeobachten on FormWebcam. Indices 4–6 check MKamera2 and select the same three on
    ''' FormKamera2. Each case clears the other items before setting the chosen one, so at most one
    ''' stays checked; other indices change nothing.
    ''' </summary>
    Private Sub CbDslr_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CbDslr.SelectedIndexChanged
        Select Case CbDslr.SelectedIndex
            Case 0
                FormWebcam.MDslrExt.Checked = False
                FormWebcam.MWebcamExt.Checked = False
                FormWebcam.MBeobachten.Checked = False
                ' FormKamera2 may not exist yet, so its items are touched only when it is set.
                If Not FormKamera2 Is Nothing Then
                    FormKamera2.MDslrExt.Checked = False
                    FormKamera2.MWebcamExt.Checked = False
                    FormKamera2.MBeobachten.Checked = False
                End If
            Case 1
                BWebcam.Checked = True
                FormWebcam.MWebcamExt.Checked = False
                FormWebcam.MBeobachten.Checked = False
                If Not FormKamera2 Is Nothing Then
                    FormKamera2.MDslrExt.Checked = False
                    FormKamera2.MWebcamExt.Checked = False
                    FormKamera2.MBeobachten.Checked = False
                End If
                ' The chosen item is set last, after every competing item has been cleared.
                FormWebcam.MDslrExt.Checked = True
            Case 2
                BWebcam.Checked = True
                FormWebcam.MDslrExt.Checked = False
                FormWebcam.MBeobachten.Checked = False
                If Not FormKamera2 Is Nothing Then
                    FormKamera2.MDslrExt.Checked = False
                    FormKamera2.MWebcamExt.Checked = False
                    FormKamera2.MBeobachten.Checked = False
                End If
                FormWebcam.MWebcamExt.Checked = True
            Case 3
                BWebcam.Checked = True
                FormWebcam.MDslrExt.Checked = False
                FormWebcam.MWebcamExt.Checked = False
                If Not FormKamera2 Is Nothing Then
                    FormKamera2.MDslrExt.Checked = False
                    FormKamera2.MWebcamExt.Checked = False
                    FormKamera2.MBeobachten.Checked = False
                End If
                FormWebcam.MBeobachten.Checked = True
            Case 4
                MKamera2.Checked = True
                FormWebcam.MDslrExt.Checked = False
                FormWebcam.MWebcamExt.Checked = False
                FormWebcam.MBeobachten.Checked = False
                If Not FormKamera2 Is Nothing Then
                    FormKamera2.MWebcamExt.Checked = False
                    FormKamera2.MBeobachten.Checked = False
                    FormKamera2.MDslrExt.Checked = True
                End If
            Case 5
                MKamera2.Checked = True
                FormWebcam.MDslrExt.Checked = False
                FormWebcam.MWebcamExt.Checked = False
                FormWebcam.MBeobachten.Checked = False
                If Not FormKamera2 Is Nothing Then
                    FormKamera2.MDslrExt.Checked = False
                    FormKamera2.MBeobachten.Checked = False
                    FormKamera2.MWebcamExt.Checked = True
                End If
            Case 6
                MKamera2.Checked = True
                FormWebcam.MDslrExt.Checked = False
                FormWebcam.MWebcamExt.Checked = False
                FormWebcam.MBeobachten.Checked = False
                If Not FormKamera2 Is Nothing Then
                    FormKamera2.MDslrExt.Checked = False
                    FormKamera2.MWebcamExt.Checked = False
                    FormKamera2.MBeobachten.Checked = True
                End If
            Case Else
        End Select

    End Sub

    ''' <summary>
    ''' Checking the item opens the map at the current coordinates and focal length. Unchecking
    ''' kills the browser process, ignoring errors such as a process that never started or already
    ''' exited.
    ''' </summary>
    Private Sub MSkyMap_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MSkyMap.CheckedChanged
        If MSkyMap.Checked Then
            SkyMapShow(Rektaszension, DeklinationGrad, FormWebcam.NBrennweite.Value, FormWebcam.MWebcam.Checked)
        Else
            Try
                PrSkyMap.Kill()
            Catch ex As Exception
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Converts right ascension by subtracting Ra2000Delta, chooses a zoom level from the focal
    ''' length, builds the query string for the map service and starts the browser with it as the
    ''' argument.
    ''' </summary>
    Public Sub SkyMapShow(ByVal rektas As Double, ByVal dekl As Double, ByVal brennweite As Double, ByVal webcam_used As Boolean)
        Dim zoom As Integer = 6
        Dim ra2000 As Object
        Dim parameters As String
        ' The en-US culture forces a dot decimal separator whatever the system locale, so 5.5
        ' becomes "5.5000", not "5,5000".
        Dim culture As New CultureInfo("en-US")

        ra2000 = rektas - Ra2000Delta

        ' Focal length bands map to zoom levels: up to 26 gives 3, 55 gives 4, 150 gives 5, 330
        ' gives 6, 500 gives 7, 1800 gives 8, and anything longer gives 9.
        If brennweite <= 26 Then
            zoom = 3
        ElseIf brennweite <= 55 Then
            zoom = 4
        ElseIf brennweite <= 150 Then
            zoom = 5
        ElseIf brennweite <= 330 Then
            zoom = 6
        ElseIf brennweite <= 500 Then
            zoom = 7
        ElseIf brennweite <= 1800 Then
            zoom = 8
        Else
            zoom = 9
        End If
        ' A webcam above 900 overrides the band, so 1000 gives zoom 10 with a webcam but 8
        ' without.
        If brennweite > 900 And webcam_used Then zoom = 10

        ' Zoom levels below 6 request the wide view with grid, boundaries, constellation names and
        ' galaxies. From 6 upward the DSS2 image source is requested instead.
        If zoom < 6 Then
            parameters = "http://www.sky-map.org:80/?&ra=" + String.Format(culture, "{0:F4}", ra2000) + "&de=" + String.Format(culture, "{0:F4}", dekl) + _
                "&zoom=" + zoom.ToString + "&show_grid=1&show_constellation_boundaries=1&show_const_names=1&show_galaxies=1"
        Else
            parameters = "http://www.sky-map.org:80/?img_source=DSS2&ra=" + String.Format(culture, "{0:F4}", ra2000) + "&de=" + String.Format(culture, "{0:F4}", dekl) + _
            "&zoom=" + zoom.ToString + ""
        End If
        ' The browser path is fixed under Program Files. If the file is missing, Start throws and
        ' the message box reports it.
        PrSkyMap.StartInfo.FileName = FileIO.SpecialDirectories.ProgramFiles + "\Internet Explorer\iexplore.exe"
        PrSkyMap.StartInfo.Arguments = parameters
        Try
            PrSkyMap.Start()
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Application.Info.ProductName, _
                     MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    ''' <summary>
    ''' When the browser exits, the item is unchecked. That raises CheckedChanged, whose Kill then
    ''' fails silently on the already exited process.
    ''' </summary>
    Private Sub PrSkyMap_Exited(ByVal sender As Object, ByVal e As System.EventArgs) Handles PrSkyMap.Exited
        MSkyMap.Checked = False
    End Sub

    ''' <summary>
    ''' Fills the clip area with a menu item's back colour and draws a line in its fore colour at
    ''' mid-height, from x=30 to the right edge. For example, a clip height of 6 puts the line at
    ''' y=3.
    ''' </summary>
    Public Sub ToolStripSeparator_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles TS1.Paint, ToolStripSeparator1.Paint
        Dim g As Graphics = e.Graphics
        Using br As New SolidBrush(NeuToolStripMenuItem.BackColor)
            g.FillRectangle(br, e.ClipRectangle)
        End Using
        Dim lineX As Integer = 30
        Dim lineY As Integer = CInt(e.ClipRectangle.Height / 2)
        Using p As New Pen(NeuToolStripMenuItem.ForeColor)
            g.DrawLine(p, lineX, lineY, e.ClipRectangle.Width, lineY)
        End Using

    End Sub

    ''' <summary>
    ''' Acts only when the mount port setting names a COM port. Without pulse guiding, a command
    ''' starting with LGuideTime is split: character 5 gives the direction (e, w, n or s) and the
    ''' text from character 6 gives the duration in milliseconds. A duration read as 0 makes the
    ''' Interval assignment throw.
    ''' </summary>
    Private Sub Lx200_Send(ByVal s As String)
        If My.Settings.PortMont.Contains("COM") Then
            Dim write_s As String = s
            If Not My.Settings.lPulseGuide Then
                If s.StartsWith(LGuideTime) Then
                    Dim richtung As String
                    Dim time As Integer
                    richtung = Mid(s, 5, 1)
                    time = CInt(Val(Mid(s, 6)))
                    ' The outgoing command becomes the first four characters after removing "g",
                    ' closed with "#". The duration is timed locally instead of being sent.
                    write_s = s.Replace("g", "").Substring(0, 4) & "#"
                    If richtung = "e" Then
                        TimerE.Interval = time
                        ' Stop before Start restarts the countdown, so a new pulse in the same
                        ' direction replaces the time left on the previous one.
                        TimerE.Stop()
                        TimerE.Start()
                        ' Prefixing the opposite direction's stop command ends any pulse still
                        ' running the other way before this one starts.
                        write_s = LGuideStopW & write_s
                    ElseIf richtung = "w" Then
                        TimerW.Interval = time
                        TimerW.Stop()
                        TimerW.Start()
                        write_s = LGuideStopE & write_s
                    ElseIf richtung = "n" Then
                        TimerN.Interval = time
                        TimerN.Stop()
                        TimerN.Start()
                        write_s = LGuideStopS & write_s
                    ElseIf richtung = "s" Then
                        TimerS.Interval = time
                        TimerS.Stop()
                        TimerS.Start()
                        write_s = LGuideStopN & write_s
                    End If
                ElseIf s = LGuideStop Then
                    TimerE.Stop()
                    TimerW.Stop()
                    TimerN.Stop()
                    TimerS.Stop()
                Else
                    write_s = s
                End If
            End If

            ' For any model other than 0, the listed commands are dropped entirely, with nothing
            ' logged or written. Tracking-rate and park commands are swapped for their Std
            ' variants.
            If My.Settings.Modell <> 0 Then
                If s = LPecOn Or s = LPecOff Or s = LGuide133 Or s = LGuide2 Or s = LSpeed8 Or s = LSpeed16 _
                     Or s = LTsNone Or s = LOrientationRight Or s = LOrientationLeft Or s = LShutterOn Or _
                       s = LShutterOff Or s = LPecGetState Or s = LPecTrnCancel Then
                    Exit Sub
                ElseIf s = LTsSiderial Then
                    write_s = LTsSiderialStd
                ElseIf s = LTsLunar Then
                    write_s = LTsLunarStd
                ElseIf s = LTsSolar Then
                    write_s = LTsSolarStd
                ElseIf s = LPark Then
                    write_s = LParkStd
                End If
            End If
            ' The command is logged even when the port is closed, but written only when it is
            ' open.
            FormTecInfo.AddLineComTeleskop(write_s, True)
            If SerialPortMont.IsOpen Then SerialPortMont.Write(write_s)
        End If
    End Sub

    ''' <summary>
    ''' Shows CbIntelly and MPec only for model 0, then refreshes which guide field is enabled.
    ''' </summary>
    Private Sub McuConform()
        With My.Settings
            CbIntelly.Visible = (My.Settings.Modell = 0)
            MPec.Visible = (My.Settings.Modell = 0)
        End With
        N_GuidePulseEnable()
    End Sub

    ''' <summary>
    ''' Exactly one of the two fields is enabled. N_GuidePulse is used only for model 1 with guide
    ''' speed index 2 or 3, which is Find or Slope in that model's list; every other case uses
    ''' N_GuideWidth.
    ''' </summary>
    Private Sub N_GuidePulseEnable()
        If My.Settings.Modell = 1 And CB_GuideSpeed.SelectedIndex > 1 Then
            N_GuidePulse.Enabled = True
            N_GuideWidth.Enabled = False
        Else
            N_GuidePulse.Enabled = False
            N_GuideWidth.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' The fourth entry exists only for model 0. A stored index the list cannot hold, such as 3
    ''' under another model, throws and falls back to 0.
    ''' </summary>
    Private Sub fillCbTrackSpeed()
        CB_Trackspeed.Items.Clear()
        CB_Trackspeed.Items.Add(ClLang.Text("Sterne"))
        CB_Trackspeed.Items.Add(ClLang.Text("Sonne"))
        CB_Trackspeed.Items.Add(ClLang.Text("Mond"))
        If My.Settings.Modell = 0 Then CB_Trackspeed.Items.Add(ClLang.Text("Erde"))
        Try
            CB_Trackspeed.SelectedIndex = My.Settings.TrackSpeedIndex
        Catch ex As Exception
            CB_Trackspeed.SelectedIndex = 0
        End Try
    End Sub

    ''' <summary>
    ''' The speed names depend on the model, and a stored index that does not fit falls back to 0.
    ''' </summary>
    Private Sub fillCbGuideSpeed()
        CB_GuideSpeed.Items.Clear()
        If My.Settings.Modell = 0 Then
            CB_GuideSpeed.Items.Add("1.33x")
            CB_GuideSpeed.Items.Add("2x")
            CB_GuideSpeed.Items.Add("8x")
            CB_GuideSpeed.Items.Add("16x")
        Else
            CB_GuideSpeed.Items.Add("Guide(2x)")
            CB_GuideSpeed.Items.Add("Center(16x)")
            CB_GuideSpeed.Items.Add("Find")
            CB_GuideSpeed.Items.Add("Slope")
        End If
        Try
            CB_GuideSpeed.SelectedIndex = My.Settings.GuideSpeedIndex
        Catch ex As Exception
            CB_GuideSpeed.SelectedIndex = 0
        End Try
    End Sub

    ''' <summary>
    ''' Maps each difference so that ±NGuideSkala spans the full height, with zero on the middle
    ''' row: diff*(H-1)/scale/2+(H-1)/2. For example, H=101, scale 4 and diff 2 give
    ''' 2*100/4/2+50=75. When CBDrehung is checked, the axes plotted in red and light blue are
    ''' swapped.
    ''' </summary>
    Public Sub DrawGuideImage(ByVal DiffX As Double, ByVal DiffY As Double)
        Dim width As Integer = GuideGraph.Width - 1
        Dim y As Integer
        Dim Newx As Integer
        Dim gf As Graphics = Graphics.FromImage(GuideGraph)
        Dim xkorr, ykorr As Integer
        ' The X difference is negated before plotting, which flips its direction on the graph.
        DiffX = -DiffX
        If CBDrehung.Checked Then
            ykorr = CInt(DiffX * (GuideGraph.Height - 1) / Convert.ToDouble(NGuideSkala.Value) / 2 + (GuideGraph.Height - 1) / 2)
            xkorr = CInt(DiffY * (GuideGraph.Height - 1) / Convert.ToDouble(NGuideSkala.Value) / 2 + (GuideGraph.Height - 1) / 2)
        Else
            xkorr = CInt(DiffX * (GuideGraph.Height - 1) / Convert.ToDouble(NGuideSkala.Value) / 2 + (GuideGraph.Height - 1) / 2)
            ykorr = CInt(DiffY * (GuideGraph.Height - 1) / Convert.ToDouble(NGuideSkala.Value) / 2 + (GuideGraph.Height - 1) / 2)
        End If

        ' Wraps the cursor column. With Width 200, width is 199, so from XGraph 198 the next
        ' column is 199, which is reset to 0.
        Newx = XGraph + 1
        If Newx >= width Then
            Newx = 0
        End If
        ' The blue line marks the next column to be written, so the newest sample is visible.
        gf.DrawLine(System.Drawing.Pens.Blue, Newx, 0, Newx, GuideGraph.Height)

        ' Blanks the current column to black and restores its zero-line pixel. The first and last
        ' columns are skipped.
        If XGraph > 0 And XGraph < (GuideGraph.Width - 1) Then
            gf.DrawLine(System.Drawing.Pens.Black, XGraph, 0, XGraph, GuideGraph.Height)
            GuideGraph.SetPixel(XGraph, CInt((GuideGraph.Height - 1) / 2), System.Drawing.Color.DarkGray)
        End If
        gf.Dispose()
        ' Clamps each point to the bitmap, so an error beyond the scale marks the top or bottom
        ' row instead of making SetPixel throw.
        y = Math.Min(Math.Max(ykorr, 0), GuideGraph.Height - 1)
        GuideGraph.SetPixel(XGraph, y, System.Drawing.Color.LightBlue)
        y = Math.Min(Math.Max(xkorr, 0), GuideGraph.Height - 1)
        GuideGraph.SetPixel(XGraph, y, System.Drawing.Color.Red)
        XGraph = Newx
        Me.PbGuide.Image = GuideGraph
        ' The first sample seeds the averages. After that each new absolute error weighs 1/16,
        ' e.g. (15*0.8+1.6)/16=0.85.
        If GuideAbwCount = 0 Then
            GuideAbwDe = Math.Abs(DiffY)
            GuideAbwRa = Math.Abs(DiffX)
            GuideAbwCount = 1
        Else
            GuideAbwDe = ((15 * GuideAbwDe) + Math.Abs(DiffY)) / 16
            GuideAbwRa = ((15 * GuideAbwRa) + Math.Abs(DiffX)) / 16
        End If
        ' The labels swap with CBDrehung to match the swapped axes in the plot.
        If CBDrehung.Checked Then
            lbAbwDe.Text = GuideAbwRa.ToString(Dec2Mask)
            lbAbwRa.Text = GuideAbwDe.ToString(Dec2Mask)
        Else
            lbAbwRa.Text = GuideAbwRa.ToString(Dec2Mask)
            lbAbwDe.Text = GuideAbwDe.ToString(Dec2Mask)
        End If
    End Sub

    ''' <summary>
    ''' Builds a fresh bitmap sized to PbGuide, with blue edge columns and a dark grey zero line,
    ''' and restarts plotting at column 0. The old bitmap is disposed only after PbGuide already
    ''' shows the new one.
    ''' </summary>
    Private Sub InitGuideImage()
        Dim oldGraph As System.Drawing.Bitmap = GuideGraph
        GuideGraph = New System.Drawing.Bitmap(Me.PbGuide.Width, Me.PbGuide.Height, System.Drawing.Imaging.PixelFormat.Format24bppRgb)
        Dim gf As Graphics = System.Drawing.Graphics.FromImage(GuideGraph)
        gf.DrawLine(System.Drawing.Pens.Blue, 0, 0, 0, Me.GuideGraph.Height)
        gf.DrawLine(System.Drawing.Pens.Blue, Me.GuideGraph.Width - 1, 0, Me.GuideGraph.Width - 1, GuideGraph.Height)
        Me.PbGuide.Image = Me.GuideGraph
        XGraph = 0
        gf.DrawLine(System.Drawing.Pens.DarkGray, 0, CInt((GuideGraph.Height - 1) / 2), Me.PbGuide.Width - 1, CInt((GuideGraph.Height - 1) / 2))
        gf.Dispose()
        If oldGraph IsNot Nothing Then oldGraph.Dispose()
    End Sub

    ''' <summary>
    ''' A new scale makes the plotted pixels meaningless, so the graph restarts. The label shows "-"
    ''' followed by the scale.
    ''' </summary>
    Private Sub NGuideSkala_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles NGuideSkala.ValueChanged
        Me.PbGuide.Invalidate()
        InitGuideImage()
        Me.lbGuide.Text = "-" & NGuideSkala.Value.ToString
    End Sub

    ''' <summary>
    ''' Each direction timer fires once: it stops itself, then sends its direction's stop command
    ''' through Lx200_Send like any other command.
    ''' </summary>
    Private Sub TimerS_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerS.Tick
        TimerS.Stop()
        Lx200_Send(LGuideStopS)
    End Sub
    Private Sub TimerE_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerE.Tick
        TimerE.Stop()
        Lx200_Send(LGuideStopE)
    End Sub
    Private Sub TimerW_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerW.Tick
        TimerW.Stop()
        Lx200_Send(LGuideStopW)
    End Sub

    Private Sub TimerN_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerN.Tick
        TimerN.Stop()
        Lx200_Send(LGuideStopN)
    End Sub

    ''' <summary>
    ''' Hands saving of the settings to FormOptions.SettingsSave.
    ''' </summary>
    Private Sub mSettingsSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mSettingsSave.Click
        FormOptions.SettingsSave()
    End Sub

End Class
