' Part of the main form that keeps the UI in step with the guiding, mount and camera hardware. It
' recolours controls recursively and reacts to guiding settings by resetting shared counters on
' FormWebcam. It sends PEC commands to the mount over SerialPortMont and reads back its status
' bits, and it steps the focus time by doubling and halving. It runs a DSLR exposure series as a
' chain of timers: exposure, then an optional phase of equal length, then a save pause. The chain
' shares DslrPicTime, DslrPicTimeCD and DslrAktPic.
Option Strict Off
Option Explicit On

Imports System.IO
Imports System.Drawing.Printing

Partial Public Class Mainform
    Inherits System.Windows.Forms.Form

    Private Sub SetAllControlsColor(ByVal control As Control, ByVal backcolor As Color, ByVal forecolor As Color, ByVal midcolor As Color)
        ' Recurse through all controls and set new back color.
        '... Exclude certain controls based on their type.

        FormLog.DgvLog.BackColor = backcolor
        ' Text-entry style controls get the middle colour so they stand out from the background,
        ' and their context menus are recoloured too. Their children are not visited.
        If TypeOf control Is ComboBox Or TypeOf control Is TextBox Or TypeOf control Is NumericUpDown Or TypeOf control Is RichTextBox Or TypeOf control Is DateTimePicker Then
            control.BackColor = midcolor
            control.ForeColor = forecolor
            If control.ContextMenuStrip IsNot Nothing Then
                ContextMenuStripModify(control.ContextMenuStrip, backcolor, forecolor, midcolor)
            End If
        ElseIf TypeOf control Is Button Then
            ButtonModify(control, backcolor, forecolor, midcolor)
        ElseIf TypeOf control Is MenuStrip Then
            MenuStripModify(control, backcolor, forecolor, midcolor)
        ElseIf TypeOf control Is DataGridView Then
            DataGridViewModify(control, backcolor, forecolor, midcolor)
        Else
            ' All other controls take the plain back colour. Only this branch descends into child
            ' controls.
            control.BackColor = backcolor
            control.ForeColor = forecolor
            If control.HasChildren Then
                For Each ctrl As Control In control.Controls
                    SetAllControlsColor(ctrl, backcolor, forecolor, midcolor)
                Next
            End If
        End If
        ' ColorLVback is reassigned at every recursion level, always to the same backcolor.
        ColorLVback = backcolor
    End Sub

    ''' <summary>
    ''' Applies the current theme colours to one form, for forms that are shown later, such as
    ''' FormKamera2 and FormPecLog.
    ''' </summary>
    Private Sub SetColor(ByVal control As Control)
        SetAllControlsColor(control, CurBackcolor, CurForeColor, CurMidColor)
    End Sub
    Private Sub MDunkel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        SetColors()
    End Sub
    ''' <summary>
    ''' Fixed dark-blue theme: dark background, white text and a slightly lighter blue for input
    ''' fields.
    ''' </summary>
    Private Sub SetColors()
        ' Set new colors for all form andits controls...
        SetAllFormsColor(Color.FromArgb(20, 44, 98), Color.FromArgb(255, 255, 255), Color.FromArgb(41, 55, 128))
    End Sub
    Private Sub NGuideRadius_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NGuideRadius.ValueChanged
        ' Zeroing Xmean and Ymean restarts the averaged star position after the radius changes.
        FormWebcam.PbWebcam.Invalidate()
        FormWebcam.Xmean = 0
        FormWebcam.Ymean = 0
    End Sub

    Private Sub NGuideFrameRa_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        FormWebcam.PbWebcam.Invalidate()
    End Sub

    Private Sub NGuideFrameDec_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        FormWebcam.PbWebcam.Invalidate()
    End Sub

    ''' <summary>
    ''' Each toggle clears the accumulated RA/Dec deviations and their labels, so old data cannot
    ''' influence the new mode.
    ''' </summary>
    Private Sub RbGuideExact_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CbGuideExact.CheckedChanged
        InitGuideImage()
        GuideAbwRa = 0
        GuideAbwDe = 0
        GuideAbwCount = 0
        lbAbwDe.Text = "0"
        lbAbwRa.Text = "0"
        FormWebcam.Xmean = 0
        FormWebcam.Ymean = 0
        If CbGuideExact.Checked = True Then
            TPGuide.Text = ">Guide<"
            FormWebcam.MFokushilfe.Checked = False
            FormWebcam.TssGuideRa.Visible = True
            FormWebcam.TssGuideDec.Visible = True
            If FormWebcam.MWebcam.Checked = True And CbLzb.Checked = False Then
                ' Averaging count is a quarter of the frame rate, rounded up. For example, Fps 30
                ' gives Ceiling(7.5) = 8. With CbLzb checked or no webcam, no averaging is done.
                NMitteln.Value = Math.Ceiling(FormWebcam.Fps / 4)
            Else
                NMitteln.Value = 0
            End If
            NMitteln.Enabled = True
        Else
            TPGuide.Text = "Guide"
            FormWebcam.TssGuideRa.Visible = False
            FormWebcam.TssGuideDec.Visible = False
            ' Stops a running PEC training first, because guiding corrections are being switched
            ' off.
            If MPecNeu.Checked = True Or MPecVerbessern.Checked = True Then MPecTrnStop()
            GuideStop()
            GuidePulseFocus()
            ' A 1 ms interval makes the guide timer tick almost at once after the stop.
            TimerGuide.Interval = 1
            TimerGuide.Start()
            FormWebcam.TimerDrift.Stop()
            NMitteln.Enabled = False
        End If
        ClMoonTrack.Reset()
        FormWebcam.PbWebcam.Invalidate()
    End Sub

    ''' <summary>
    ''' Forces the number of guide frames to fit the camera mode. External DSLR or webcam mode is
    ''' checked last, so it always ends with 2 in that mode.
    ''' </summary>
    Public Sub NGuideNumPicsCheck()
        If FormWebcam.MWebcam.Checked = True Then
            If CbLzb.Checked = True Then
                '  AUTOGUIDER MODUS
                NGuideNumPics.Value = 1
            Else
                ' Raises the count to one second of frames when the current value is below twice
                ' the frame rate. For example, Fps 15 and value 20 give 30 > 20, so the value
                ' becomes 15, while value 40 stays.
                If FormWebcam.Fps * 2 > NGuideNumPics.Value And FormWebcam.MWebcam.Checked = True Then NGuideNumPics.Value = FormWebcam.Fps
            End If
        End If
        If FormWebcam.MDslrExt.Checked = True Or FormWebcam.MWebcamExt.Checked = True Then NGuideNumPics.Value = 2
    End Sub
    Private Sub NGuideNumPics_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NGuideNumPics.ValueChanged
        ' Restarts the frame counter so a partly collected set of the old size is not used.
        FormWebcam.GuideCount = 0
    End Sub

    Private Sub RbGuideFrame_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        FormWebcam.PbWebcam.Invalidate()
    End Sub

    Private Sub TempDelete()
        ' delete all files in temp
        Dim SearchedFiles As [String]() = System.IO.Directory.GetFiles(FokuspokusTemp)    ' Path of the folder where to search the file
        Dim i As Integer
        Try
            If SearchedFiles.Length > 0 Then
                For i = 0 To SearchedFiles.Length - 1
                    Try
                        System.IO.File.Delete(SearchedFiles(i))
                    Catch ex As Exception
                    End Try
                Next i
            End If
        Catch ex As Exception
        End Try
    End Sub
    Public Sub TempDelete(ByVal filename As String)
        ' delete specific file in temp 
        Dim SearchedFiles As [String]() = System.IO.Directory.GetFiles(FokuspokusTemp, System.IO.Path.GetFileNameWithoutExtension(filename) & "*")   ' Path of the folder where to search the file
        Dim i As Integer
        Try
            For i = 0 To SearchedFiles.GetUpperBound(0)
                Try
                    System.IO.File.Delete(SearchedFiles(i))
                Catch ex As Exception
                End Try
            Next i
        Catch ex As Exception
        End Try
    End Sub


    Private Sub MEigenschaften_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MEigenschaften.Click
        MessageBox.Show(ClLang.Text("DateiName") + " " + OpenFile, ClLang.Text("DateiEigenschaften"), MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub


    Private Sub NGuideTolRa_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NGuideTolRa.ValueChanged
        FormWebcam.PbWebcam.Invalidate()
    End Sub

    Private Sub NGuideTolDec_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NGuideTolDec.ValueChanged
        FormWebcam.PbWebcam.Invalidate()
    End Sub

    ''' <summary>
    ''' A second FormWebcam instance is created on first use, themed and translated. Its webcam and
    ''' search controls are then hidden, and it copies NPixel from the main camera window.
    ''' </summary>
    Private Sub MKamera2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MKamera2.CheckedChanged
        If MKamera2.Checked = True Then
            If FormKamera2 Is Nothing Then FormKamera2 = New FormWebcam
            SetColor(FormKamera2)
            ClLang.UiTranslate(FormKamera2, FormKamera2.ToolTip1)
            With FormKamera2
                .NBrennweite.Value = My.Settings.Brennweite2
                .BWebcam.Visible = False
                .MWebcam.Visible = False
                .ToolStripSeparator1.Visible = False
                .ToolStripSeparator2.Visible = False
                .BSuchen.Visible = False
                .BSuchenBeenden.Visible = False
                .Tag = "Kamera 2"
                .Text = ClLang.Text("Kamera2")
                .NPixel.Value = FormWebcam.NPixel.Value
                .Show()
            End With
        Else
            ' Dropping the reference after Close means the next check builds a fresh window.
            If FormKamera2 IsNot Nothing Then FormKamera2.Close()
            FormKamera2 = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Each direction button draws a 1-pixel arrow in the theme's text colour. The shaft runs
    ''' between (21,6) and (21,16) or between (16,11) and (26,11). This one puts the head at the
    ''' top.
    ''' </summary>
    Private Sub B_N_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles B_N.Paint
        Using pn As Pen = New Pen(CurForeColor, 1)
            e.Graphics.DrawLine(pn, 21, 6, 21, 16)
            e.Graphics.DrawLine(pn, 16, 11, 21, 6)
            e.Graphics.DrawLine(pn, 21, 6, 26, 11)
        End Using
    End Sub

    ''' <summary>
    ''' Same shaft as the north arrow, with the head at the bottom point (21,16).
    ''' </summary>
    Private Sub B_S_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles B_S.Paint
        Using pn As Pen = New Pen(CurForeColor, 1)
            e.Graphics.DrawLine(pn, 21, 6, 21, 16)
            e.Graphics.DrawLine(pn, 16, 11, 21, 16)
            e.Graphics.DrawLine(pn, 21, 16, 26, 11)
        End Using
    End Sub

    ''' <summary>
    ''' Horizontal shaft with the head at the left end (16,11).
    ''' </summary>
    Private Sub B_E_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles B_E.Paint

        Using pn As Pen = New Pen(CurForeColor, 1)
            e.Graphics.DrawLine(pn, 16, 11, 26, 11)
            e.Graphics.DrawLine(pn, 16, 11, 21, 6)
            e.Graphics.DrawLine(pn, 16, 11, 21, 16)
        End Using
    End Sub

    ''' <summary>
    ''' Horizontal shaft with the head at the right end (26,11).
    ''' </summary>
    Private Sub B_W_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles B_W.Paint
        Using pn As Pen = New Pen(CurForeColor, 1)
            e.Graphics.DrawLine(pn, 16, 11, 26, 11)
            e.Graphics.DrawLine(pn, 26, 11, 21, 6)
            e.Graphics.DrawLine(pn, 26, 11, 21, 16)
        End Using
    End Sub

    Private Sub MPecAktiv_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MPecAktiv.CheckedChanged
        PecAktiv()
    End Sub
    Private Sub PecAktiv()
        If MPecAktiv.Checked = True Then
            Lx200_Send(LPecOn)
        Else
            Lx200_Send(LPecOff)
        End If

    End Sub
    Private Sub MPecStopp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MPecStopp.Click
        MPecTrnStop()
    End Sub
    ''' <summary>
    ''' If a training mode is checked, unchecking it lets that mode's CheckedChanged handler stop
    ''' the timer and send LPecTrnStop. Otherwise the training is cancelled here directly.
    ''' </summary>
    Private Sub MPecTrnStop()
        If MPecNeu.Checked = True Or MPecVerbessern.Checked = True Then
            MPecNeu.Checked = False
            MPecVerbessern.Checked = False
        Else
            TSS_Message.Text = ClLang.Text("PecEnde")
            TimerPecTraining.Stop()
            Lx200_Send(LPecTrnCancel)
        End If
    End Sub
    Private Sub MPecVerbessern_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MPecVerbessern.CheckStateChanged
        ' The other mode is unchecked first, so its handler sends its stop command before the
        ' touch-up command goes out. CbIntelly is also switched off during training.
        If MPecVerbessern.Checked = True Then
            MPecNeu.Checked = False
            CbIntelly.Checked = False
            PecTrainingStartTime = Date.Now
            TimerPecTraining.Start()
            Lx200_Send(LPecTrnTouchUp)
        Else
            TSS_Message.Text = ClLang.Text("PecEnde")
            TimerPecTraining.Stop()
            Lx200_Send(LPecTrnStop)
        End If

    End Sub
    Private Sub MPecNeu_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MPecNeu.CheckedChanged
        ' Same order as for the touch-up mode: the other mode stops first, then new training
        ' starts and the timer shows the elapsed time.
        If MPecNeu.Checked = True Then
            MPecVerbessern.Checked = False
            CbIntelly.Checked = False
            PecTrainingStartTime = Date.Now
            TimerPecTraining.Start()
            Lx200_Send(LPecTrnNew)
        Else
            TSS_Message.Text = ClLang.Text("PecEnde")
            TimerPecTraining.Stop()
            Lx200_Send(LPecTrnStop)
        End If
    End Sub
    
    Private Sub MBearbeiten_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MBearbeiten.Click
        ' PEC commands need the mount's serial port, so the submenu is only usable while it is
        ' open.
        If SerialPortMont.IsOpen Then
            MPec.Enabled = True
        Else
            MPec.Enabled = False
        End If
    End Sub
    Private Sub MPec_DropDownOpening(ByVal sender As Object, ByVal e As System.EventArgs) Handles MPec.DropDownOpening
        Dim S As new StrPecStatus
        S = PecStatus()
        Dim d As Byte = CType(S.Status, Byte)
        ' Status bits: 1 = paddle, 2 = active, 4 = training. For example, d = 6 checks active and
        ' training but not paddle. Changing MPecAktiv here raises its CheckedChanged, which sends
        ' the on or off command.
        MPecPaddleStatus.Checked = CBool(d And 1)
        MPecAktiv.Checked = CBool(d And 2)
        MPecTraining.Checked = CBool(d And 4)
    End Sub

    ''' <summary>
    ''' All fields start at zero. If the port is closed or any read fails, the zeroed struct is
    ''' returned, because the fields are copied only after all reads succeed.
    ''' </summary>
    Public Function PecStatus() As StrPecStatus
        Dim S As StrPecStatus
        S.Status = 0
        S.Pos1 = 0
        S.Pos2 = 0
        S.b0 = 0
        S.b1 = 0
        S.b2 = 0
        S.b3 = 0
        S.b4 = 0
        S.b8 = 0
        S.b9 = 0
        If SerialPortMont.IsOpen = True Then
            Lx200_Send(LPecGetState)
            Dim H As Byte() = New Byte(0 To 9) {}
            Try
                Dim i As Integer
                ' Eight reply bytes are read. Byte 5 is the status and bytes 6 and 7 the
                ' positions, while H(8) and H(9) stay 0, so b8 and b9 are always 0.
                For i = 0 To 7
                    H(i) = CType(SerialPortMont.ReadByte, Byte)
                Next
                S.b0 = H(0)
                S.b1 = H(1)
                S.b2 = H(2)
                S.b3 = H(3)
                S.b4 = H(4)
                S.Status = H(5)
                S.Pos1 = H(6)
                S.Pos2 = H(7)
                S.b8 = H(8)
                S.b9 = H(9)
            Catch ex As Exception
            End Try
        End If
        Return S
    End Function

    Private Sub MPecLog_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MPecLog.Click
        ' set color for all controls
        SetColor(FormPecLog)
        ClLang.UiTranslate(FormPecLog, FormPecLog.ToolTip1)
        FormPecLog.Show()
    End Sub

    Private Sub CbPano_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CbPano.SelectedIndexChanged
        ' Any panorama selection above the first entry turns off exact guiding.
        If CbPano.SelectedIndex > 0 Then CbGuideExact.Checked = False
        ' With start position 2, an odd panorama index is moved to the next even one, for example
        ' 3 to 4. The reassignment raises this handler again, but the even index then leaves it
        ' unchanged.
        If CbPanoStartPos.SelectedIndex = 2 And CbPano.SelectedIndex Mod 2 = 1 And CbPano.SelectedIndex > 0 Then CbPano.SelectedIndex = CbPano.SelectedIndex + 1
    End Sub

    Private Sub Mainform_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
            Me.MouseEnter, Tabstrip.MouseEnter, PanelGuide.MouseHover, PanelFocus.MouseEnter
        If FormPecLog.Visible = False And MPlanetarium.Checked = False And MSkyMap.Checked = False And MKamera2.Checked = False Then
        End If
    End Sub

    Private Sub MParken_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MParken.Click
        Lx200_Send(LPark)
        TSS_Message.Text = ClLang.Text("MontierungGeparkt")
        ' LastSpeed is set to -1 after parking.
        LastSpeed = -1
    End Sub

    Private Sub TimerPecTraining_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerPecTraining.Tick
        ' Elapsed training time as hh:mm:ss, for example 1 h 2 min 5 s gives "01:02:05". The "hh"
        ' part holds only the hours within a day.
        TSS_Message.Text = "PEC Training: " & Mid(String.Format("{0:hh\:mm\:ss}", (Date.Now - PecTrainingStartTime)), 1, 8)
    End Sub

    Private Sub BVRecVidStart_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles BVRecVidStart.TextChanged
        ' Compared with the translated "Start" text, so the colour and the series button follow
        ' whatever text the recording code sets. The DSLR series is locked while a recording runs.
        If BVRecVidStart.Text = ClLang.Text("Start") Then
            BVRecVidStart.BackColor = Colorbutton
            BDslrSerieStart.Enabled = True
        Else
            BVRecVidStart.BackColor = Color.Red
            BDslrSerieStart.Enabled = False
        End If
    End Sub
    Private Sub BVrecPicStart_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles BVrecPicStart.TextChanged
        If BVrecPicStart.Text = ClLang.Text("Start") Then
            BVrecPicStart.BackColor = Colorbutton
            BDslrSerieStart.Enabled = True
        Else
            BVrecPicStart.BackColor = Color.Red
            BDslrSerieStart.Enabled = False
        End If
    End Sub
    Private Sub N_Focustime_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles N_Focustime.ValueChanged
        ' The first usable value is only recorded. After that, any step up doubles and any step
        ' down halves, within Minimum and Maximum. For example, 100 stepped to 101 becomes 200.
        ' The nested ValueChanged then finds value equal to oldtime and changes nothing.
        If oldtime <= 1 Then
            oldtime = CType(N_Focustime.Value, Integer)
        Else
            ' new Value is larger
            If N_Focustime.Value > oldtime Then
                N_Focustime.Value = Math.Min(oldtime * 2, N_Focustime.Maximum)
                oldtime = CType(N_Focustime.Value, Integer)
            End If
            ' new Value is smaller
            If N_Focustime.Value < oldtime Then
                ' Halving uses floating division, so an odd oldtime gives a fraction that is
                ' rounded when stored back in oldtime.
                N_Focustime.Value = Math.Max(oldtime / 2, N_Focustime.Minimum)
                oldtime = CType(N_Focustime.Value, Integer)
            End If
        End If
        ' Called on every change, including the nested one raised by the reassignment above.
        FocusTimeFocus()
    End Sub

    Private Sub NDslrPic_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
            NDslrPic.ValueChanged, CbDslrRausch.CheckedChanged, CbDslrSpiegel.CheckedChanged, NDslrSaveTime.ValueChanged
        DslrTime()
    End Sub
    ''' <summary>
    ''' Converts the second values into timer intervals in milliseconds. Zero values keep the
    ''' previous intervals. The mirror option adds 2 s, for example 30 s becomes 32000 ms.
    ''' </summary>
    Private Sub DslrCalculate()
        DslrTime()
        If NDslrTime.Value > 0 Then TimerDslrTime.Interval = NDslrTime.Value * 1000
        If CbDslrSpiegel.Checked = True And NDslrTime.Value > 0 Then TimerDslrTime.Interval = TimerDslrTime.Interval + 2000
        If NDslrTime.Value > 0 And TimerDslrRausch.Enabled = False Then
            ' The second phase lasts as long as the exposure, but the interval is only changed
            ' while that timer is idle, so a running phase is not disturbed.
            TimerDslrRausch.Interval = NDslrTime.Value * 1000
        End If
        If NDslrSaveTime.Value > 0 Then TimerDslrSave.Interval = NDslrSaveTime.Value * 1000
    End Sub

    ''' <summary>
    ''' One cycle is exposure, doubled when CbDslrRausch is on, plus 2 s for the mirror, plus the
    ''' save time. For example, 60 s with both options and 5 s save gives 127 s, and 10 pictures
    ''' give 1270 s total. TbDslrGbZeit shows pure exposure time only.
    ''' </summary>
    Private Sub DslrTime()
        TbDslrGbZeit.Text = TimeSerial(0, 0, NDslrTime.Value * NDslrPic.Value)
        Dim CycleTime As Integer = CType(NDslrTime.Value, Integer)
        If CbDslrRausch.Checked = True Then CycleTime = CycleTime * 2
        If CbDslrSpiegel.Checked = True Then CycleTime = CycleTime + 2
        CycleTime = CType(CycleTime + NDslrSaveTime.Value, Integer)
        DslrPicTime = CycleTime
        ' The countdown is only reset when no second phase or save phase is running, so editing
        ' values mid-cycle does not restart it.
        If TimerDslrSave.Enabled = False And TimerDslrRausch.Enabled = False Then DslrPicTimeCD = DslrPicTime
        TbDslrTotal.Text = TimeSerial(0, 0, CycleTime * NDslrPic.Value)
    End Sub

    Private Sub BDslrSerieStart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BDslrSerieStart.Click
        ' Start: every series timer is stopped first so no phase of an earlier run fires.
        ' Intervals are then recomputed, and picture 1 begins with the shutter open.
        If BDslrSerieStart.Text = ClLang.Text("Start") Then
            FormLog.AddLogLine(ClLang.Text("Start"), sender)
            TimerDslrTime.Stop()
            TimerDslrRausch.Stop()
            TimerDslrSave.Stop()
            FormWebcam.TimerDslrGuideRausch.Stop()
            CbDslrRausch.Enabled = True
            NDslrSaveTime.Enabled = True
            DslrCalculate()
            BDslrSerieStart.Text = ClLang.Text("Stopp")
            DslrAktPic = 1
            TimerDslrTime.Start()
            DslrShutterOn()
            LLzbCountdown.Text = DslrPicTime.ToString
            LLzbCountdown.Visible = True
            FormWebcam.NeuesBildDa = False
        Else
            FormLog.AddLogLine(ClLang.Text("Stopp"), sender)
            BDslrSerieStart.Text = ClLang.Text("Start")
            TSS_Message.Text = ClLang.Text("DslrBeenden")
            ' Stop during an exposure: Interval 1 makes the exposure end almost at once, and its
            ' Elapsed handler closes the shutter. The second phase is shortened to DslrPicTime
            ' minus DslrPicTimeCD seconds, at least 1 ms. The countdown becomes save time plus
            ' that phase.
            If TimerDslrTime.Enabled = True Then
                TimerDslrTime.Interval = 1
                TimerDslrRausch.Interval = Math.Max(CType(DslrPicTime - DslrPicTimeCD, Integer) * 1000, 1)
                DslrPicTimeCD = CType(NDslrSaveTime.Value, Integer)
                If CbDslrRausch.Checked = True Then DslrPicTimeCD = CType(DslrPicTimeCD + (TimerDslrRausch.Interval / 1000), Integer)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Exposure end: the shutter closes, then either the second phase or the save pause follows. In
    ''' external guiding mode with exposures of at least 5 s, FormWebcam's matching timer is started
    ''' as well.
    ''' </summary>
    Private Sub TimerDslrTime_Elapsed(ByVal sender As Object, ByVal e As System.Timers.ElapsedEventArgs) Handles TimerDslrTime.Elapsed
        TimerDslrTime.Stop()
        DslrShutterOff()
        If CbDslrRausch.Checked = True Then
            TimerDslrRausch.Start()
            If NDslrTime.Value >= 5 And (FormWebcam.MDslrExt.Checked = True Or FormWebcam.MWebcamExt.Checked = True) Then FormWebcam.TimerDslrGuideRausch.Start()
            CbDslrRausch.Enabled = False
            TSS_Message.Text = ClLang.Text("DslrRausch") + " " + DslrAktPic.ToString
        Else
            TSS_Message.Text = ClLang.Text("DslrSichern") + " " + DslrAktPic.ToString
            If NDslrSaveTime.Value > 0 Then TimerDslrSave.Interval = NDslrSaveTime.Value * 1000
            TimerDslrSave.Start()
            NDslrSaveTime.Enabled = False
            DslrPicTimeCD = CType(NDslrSaveTime.Value, Integer)
        End If
    End Sub

    ''' <summary>
    ''' End of the second phase always leads to the save pause, and its input is unlocked again.
    ''' </summary>
    Private Sub TimerDslrRausch_Elapsed(ByVal sender As Object, ByVal e As System.Timers.ElapsedEventArgs) Handles TimerDslrRausch.Elapsed
        TimerDslrRausch.Stop()
        CbDslrRausch.Enabled = True
        TSS_Message.Text = ClLang.Text("DslrSichern") + " " + DslrAktPic.ToString
        If NDslrSaveTime.Value > 0 Then TimerDslrSave.Interval = NDslrSaveTime.Value * 1000
        TimerDslrSave.Start()
        NDslrSaveTime.Enabled = False
        DslrPicTimeCD = CType(NDslrSaveTime.Value, Integer)
    End Sub

    ''' <summary>
    ''' Exposure time and mirror option are locked while the shutter is open. A switching error is
    ''' only shown, so the timers already started keep running.
    ''' </summary>
    Private Sub DslrShutterOn()
        NDslrTime.Enabled = False
        CbDslrSpiegel.Enabled = False
        TSS_Message.Text = ClLang.Text("DslrAufnahme") + " " + DslrAktPic.ToString
        DslrPicTimeCD = DslrPicTime
        TimerDslrCountDown.Start()
        Try
            SwitchOn(My.Settings.DslrPortAdr, My.Settings.DslrPin, My.Settings.DslrPort, My.Settings.DslrComPortMode)
        Catch ex As Exception
            MessageBox.Show(ex.Message, ClLang.Text("Fehler"), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Inputs are unlocked even if switching the shutter off fails.
    ''' </summary>
    Private Sub DslrShutterOff()
        Try
            SwitchOff(My.Settings.DslrPortAdr, My.Settings.DslrPin, My.Settings.DslrPort, My.Settings.DslrComPortMode)
        Catch ex As Exception
            MessageBox.Show(ex.Message, ClLang.Text("Fehler"), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        NDslrTime.Enabled = True
        CbDslrSpiegel.Enabled = True
    End Sub


End Class
