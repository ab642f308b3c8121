''' <summary>
''' Keeps a monthly observation logbook as a text file and shows it in a grid, newest entry first.
''' Camera actions build a record through AddLogLine, which inserts it at the top of the grid and
''' appends it to the file right away; AddLogFilename later adds the first saved filename to that
''' record. Edits and deletions only mark the grid dirty through DgvLog.Tag, and WriteLog then
''' rewrites the whole file. The file has one line per cell: the column name followed by the value,
''' and each record starts with a "Dat" line. A selected entry can be shown in the external
''' planetarium program or in the main form's sky map.
''' </summary>
Public Class FormLog

#Region "Deklarationen"

    ''' <summary>
    ''' One log record, every field already formatted as text; LogLine2DgvLog turns it into one grid
    ''' row.
    ''' </summary>
    Private Structure LogBookItem
        Dim LogDate As String
        Dim Action As String
        Dim PositionCdc As String
        Dim Position As String
        Dim Comment As String
        Dim Camera As String
        Dim Exposures As String
        Dim ExposureTime As String
        Dim FocusLength As String
        Dim Barlow As String
        Dim Orientation As String
        Dim PixelSize As String
        Dim Panorama As String
        Dim WebcamMode As String
        Dim Filename As String
    End Structure

    ''' <summary>
    ''' These texts are stored in the Cam column, and TsSkyMap_Click compares them again when
    ''' deciding whether a camera frame is drawn.
    ''' </summary>
    Private Const CameraWebcam As String = "Webcam"
    Private Const CameraVideo As String = "Video"
    Private Const CameraDslr As String = "DSLR"
    ''' <summary>
    ''' Path of the log file currently in the grid; ReadLog reloads only when asked for a different
    ''' path, and WriteLog saves only when this is set.
    ''' </summary>
    Private CurrentLog As String

#End Region

#Region "Logbuch erstellen"

    Private Sub FormLog_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The window size saved by FormLog_FormClosing is restored first.
        Me.Size = New Size(My.Settings.LogSizeX, My.Settings.LogSizeY)
        ' The text box only serves to take focus from the grid in WriteLog, so it stays hidden
        ' until then.
        TbDgvEndEdit.Visible = False
        TbDgvEndEdit.Location = DgvLog.Location
        ' Column 3 receives the Comment value in LogLine2DgvLog, so comments are tinted with the
        ' selection colour.
        DgvLog.Columns(3).DefaultCellStyle.BackColor = DgvLog.RowsDefaultCellStyle.SelectionBackColor

        ReadLog(LogFilePath())

        ' PoC holds the planetarium coordinates and Pix the pixel size; both stay in the file but
        ' are not shown.
        DgvLog.Columns("PoC").Visible = False
        DgvLog.Columns("Pix").Visible = False

        ' Checked once at load: with no network at that moment the sky map button stays hidden.
        TsSkyMap.Visible = My.Computer.Network.IsAvailable

        ' Column order is stored as two digits per column in column order, e.g. "000201" gives
        ' column 0 display index 0, column 1 index 2 and column 2 index 1.
        Dim Col As String = My.Settings.LogDisplayIndex
        If Col <> String.Empty Then
            Dim Ci As Integer
            For i As Integer = 0 To Len(Col) - 2 Step 2
                Ci = CInt(i / 2)
                DgvLog.Columns(Ci).DisplayIndex = Integer.Parse(Mid(Col, i + 1, 2))
            Next
        End If

        AddHandler DgvLog.MouseWheel, AddressOf DgvLog_MouseWheel
    End Sub

    ''' <summary>
    ''' Builds a record for the given action and saves it; only the localized "Start" action gets
    ''' camera details, any other action stores just time and position.
    ''' </summary>
    Public Function AddLogLine(ByVal action As String, ByVal sender As Object) As Boolean
        Dim LgBkItem As New LogBookItem
        Dim FormKamera1 As New FormWebcam
        ' Camera selections below index 4 take their optics from FormWebcam, higher ones from
        ' FormKamera2.
        If Mainform.CbDslr.SelectedIndex < 4 Then
            FormKamera1 = FormWebcam
        Else
            FormKamera1 = Mainform.FormKamera2
        End If

        ' Webcam picture and video recording always use FormWebcam, whatever the camera selection
        ' is.
        If sender.Name = Mainform.BVrecPicStart.Name Or sender.Name = Mainform.BVRecVidStart.Name Then
            FormKamera1 = FormWebcam
        End If

        ' Reloading first switches to this month's file when the month has changed, before the
        ' record is appended.
        ReadLog(LogFilePath())

        LgBkItem.LogDate = Date.Now.ToString("yyyy-MM-dd HH:mm:ss")
        LgBkItem.Action = action
        Dim ll As String
        Dim Inf As New Globalization.CultureInfo("en-US")
        ' Fixed en-US formatting gives a dot decimal separator whatever the user culture is, e.g.
        ' declination 12.3456 and RA 5.67891 give "-de 12.346 -ar 5.6789"; CielStart passes this
        ' text on and TsSkyMap_Click parses it.
        ll = "-de " & String.Format(Inf, "{0:F3}", Mainform.DeklinationGrad) & " -ar " & String.Format(Inf, "{0:F4}", Mainform.Rektaszension)
        LgBkItem.PositionCdc = ll
        ll = FormWebcam.TssRektaszension.Text & " " & FormWebcam.TssDeklination.Text
        LgBkItem.Position = ll

        If action = Mainform.ClLang.Text("Start") Then
            ll = String.Empty
            ' The sender is compared by control Name, so any control with one of these names
            ' counts as that button.
            If sender.Name = Mainform.BVrecPicStart.Name Then
                ll = CameraWebcam
            ElseIf sender.Name = Mainform.BVRecVidStart.Name Then
                ll = CameraVideo
            ElseIf sender.Name = Mainform.BDslrSerieStart.Name Then
                ll = CameraDslr
            ElseIf sender.Name = FormKamera1.MBeobachten.Name Then
                ll = sender.Text
            End If
            LgBkItem.Camera = ll
            LgBkItem.Orientation = String.Empty
            If Mainform.CB_Aufrecht.Checked Then LgBkItem.Orientation = Mainform.CB_Aufrecht.Text
            If Mainform.CBDrehung.Checked Then
                If Mainform.CB_Aufrecht.Checked Then LgBkItem.Orientation &= " "
                LgBkItem.Orientation &= Mainform.CBDrehung.Text
            End If
            LgBkItem.Comment = String.Empty
            If sender.name = Mainform.BDslrSerieStart.Name Then LgBkItem.Comment = Mainform.TbExifTitel.Text
            ' Pixel size with one or two decimals, e.g. 5.6 gives "5.6" and 5.625 gives "5.63".
            ll = FormKamera1.NPixel.Value.ToString("0.0#")
            LgBkItem.PixelSize = ll
            ll = FormKamera1.NBrennweite.Value.ToString("#,##0") & " mm"
            LgBkItem.FocusLength = ll
            ll = String.Empty
            ' An empty text when the Barlow lens is not in use, so WriteLogAdd writes no Bar line.
            If FormKamera1.BBarlow.Checked Then ll = My.Settings.Barlow.ToString("0.#")
            LgBkItem.Barlow = ll
            ll = String.Empty
            If sender.Name = Mainform.BVrecPicStart.Name Then
                ' A long exposure in picture mode logs its time, e.g. 2.5 gives "2.5 sec";
                ' otherwise the frame rate from the status bar.
                If Mainform.CbLzb.Checked Then
                    ll = Mainform.NLzbTime.Value.ToString("0.#") & " sec"
                Else
                    ll = FormKamera1.TssFps.Text
                End If
            ElseIf sender.Name = Mainform.BVRecVidStart.Name Then
                ll = FormKamera1.TssFps.Text
            ElseIf sender.Name = Mainform.BDslrSerieStart.Name Then
                ll = Mainform.NDslrTime.Value.ToString & " sec"
            ElseIf FormKamera1.MBeobachten.Checked Then
                ll = String.Empty
            End If
            LgBkItem.ExposureTime = ll
            ll = String.Empty
            If sender.Name = Mainform.BVrecPicStart.Name Then
                ll = Mainform.NVrecNrPic.Value.ToString
            ElseIf sender.Name = Mainform.BVRecVidStart.Name Then
                ' Video shows as clip count times frames, e.g. "3 x 500".
                ll = Mainform.NVRecNrVid.Value.ToString & " x " & Mainform.NVRecNrFrame.Value.ToString
            ElseIf sender.Name = Mainform.BDslrSerieStart.Name Then
                ll = Mainform.NDslrPic.Value.ToString
            End If
            LgBkItem.Exposures = ll
            ll = String.Empty
            If sender.Name = Mainform.BVrecPicStart.Name Or sender.Name = Mainform.BVRecVidStart.Name Then
                ' Index 0 of the panorama list means no panorama, so it logs nothing.
                If Mainform.CbPano.SelectedIndex > 0 Then ll = Mainform.CbPano.Text & " " & Mainform.CbPanoStartPos.Text
            End If
            LgBkItem.Panorama = ll
            ll = String.Empty
            If sender.Name = Mainform.BVrecPicStart.Name Then
                ' The combo box is set from the saved setting just to read the text for that
                ' index.
                FormOptions.CbWcRaw.SelectedIndex = My.Settings.WcRaw
                ll = FormOptions.CbWcRaw.Text
                LgBkItem.WebcamMode = ll
            End If
            LgBkItem.Filename = String.Empty
        Else
            LgBkItem.Comment = String.Empty
            LgBkItem.Camera = String.Empty
            LgBkItem.Orientation = String.Empty
            LgBkItem.PixelSize = String.Empty
            LgBkItem.FocusLength = String.Empty
            LgBkItem.Barlow = String.Empty
            LgBkItem.ExposureTime = String.Empty
            LgBkItem.Exposures = String.Empty
            LgBkItem.Panorama = String.Empty
            LgBkItem.WebcamMode = String.Empty
            LgBkItem.Filename = String.Empty
        End If

        ' The row is put into the grid first and then that same row is appended to the file.
        WriteLogAdd(LogLine2DgvLog(LgBkItem))
    End Function

    ''' <summary>
    ''' Inserts the record as row 0; the argument order must match the grid's column order, since
    ''' index 7 (focal length) and the column names used elsewhere depend on it.
    ''' </summary>
    Private Function LogLine2DgvLog(ByVal lb As LogBookItem) As DataGridViewRow
        With DgvLog.Rows
            ' PositionCdc and WebcamMode are passed without Trim; WebcamMode stays Nothing for any
            ' start other than a webcam picture.
            .Insert(0, lb.LogDate.Trim, lb.Action.Trim, lb.Position.Trim, lb.Comment.Trim, lb.Camera.Trim,
                    lb.Exposures.Trim, lb.ExposureTime.Trim, lb.FocusLength.Trim, lb.Filename.Trim, lb.Barlow.Trim,
                    lb.Orientation.Trim, lb.PixelSize.Trim, lb.Panorama.Trim, lb.PositionCdc, lb.WebcamMode)
        End With
        DgvLog.Rows(0).Cells("Com").Style.BackColor = DgvLog.RowsDefaultCellStyle.SelectionBackColor
        Return DgvLog.Rows(0)
    End Function

    ''' <summary>
    ''' Stores only the file name, without its folder, in the newest entry, and only when it has
    ''' none yet, so later files of the same series are not logged.
    ''' </summary>
    Public Sub AddLogFilename(ByVal Filename As String)
        'Im Log eintragen
        Filename = System.IO.Path.GetFileName(Filename)
        If DgvLog.Rows.Count > 0 Then
            If DgvLog.Rows(0).Cells("Fil").Value Is Nothing OrElse DgvLog.Rows(0).Cells("Fil").Value = String.Empty Then
                DgvLog.Rows(0).Cells("Fil").Value = Filename
                ' The appended "Fil" line comes after that record's "Dat" line in the file, so
                ' ReadLog puts it into the same row.
                WriteLogAddCell("Fil", Filename)
            End If
        End If
    End Sub

#End Region

#Region "Log lesen/schreiben"

    ''' <summary>
    ''' Rewrites the whole current file from the grid, but only when an edit or deletion has set
    ''' DgvLog.Tag.
    ''' </summary>
    Private Sub WriteLog()
        DgvLog.CommitEdit(DataGridViewDataErrorContexts.Commit)
        ' Moving focus to the text box takes it off the grid, so a cell that is still in edit mode
        ' is closed first.
        TbDgvEndEdit.Visible = True
        TbDgvEndEdit.Focus()

        If DgvLog.Tag <> String.Empty And CurrentLog <> String.Empty Then
            Try
                Dim wr As New IO.StreamWriter(CurrentLog)
                Dim logline As String
                ' Going from the last row to the first writes the oldest entry first in a grid
                ' sorted by date descending, the same order as the appended records.
                For ri As Integer = DgvLog.Rows.Count - 1 To 0 Step -1
                    Dim dgr As DataGridViewRow = DgvLog.Rows(ri)
                    For Each dgc As DataGridViewCell In dgr.Cells
                        Try
                            ' Empty cells are left out; ReadLog leaves such cells empty anyway.
                            If dgc.Value IsNot Nothing AndAlso dgc.Value.ToString <> String.Empty Then
                                logline = DgvLog.Columns(dgc.ColumnIndex).Name & dgc.Value.ToString
                                wr.WriteLine(logline)
                            End If
                        Catch ex As Exception
                        End Try
                    Next
                Next

                wr.Close()
                ' The dirty mark is cleared only after a complete write; any failure keeps it, and
                ' a later call tries again.
                DgvLog.Tag = String.Empty
            Catch ex As Exception
            End Try
        End If

    End Sub

    Private Sub WriteLogAdd(ByVal dgr As DataGridViewRow)
        ' Append mode creates the file when it is missing, e.g. the first entry of a new month.
        Dim Filestream As New IO.FileStream(LogFilePath, IO.FileMode.Append, IO.FileAccess.Write, IO.FileShare.None)
        Dim Streamwriter As New IO.StreamWriter(Filestream)
        For Each dgc As DataGridViewCell In dgr.Cells
            Try
                ' A cell with no value throws here and is skipped by the Catch, just like an empty
                ' text.
                If dgc.Value.ToString <> String.Empty Then
                    Dim logline As String = DgvLog.Columns(dgc.ColumnIndex).Name & dgc.Value.ToString
                    Streamwriter.WriteLine(logline)
                End If
            Catch ex As Exception
            End Try
        Next
        Streamwriter.Close()
        Filestream.Close()
    End Sub

    Private Sub WriteLogAddCell(ByVal id As String, ByVal val As String)
        Dim Filestream As New IO.FileStream(LogFilePath, IO.FileMode.Append, IO.FileAccess.Write, IO.FileShare.None)
        Dim Streamwriter As New IO.StreamWriter(Filestream)
        Streamwriter.WriteLine(id & val)
        Streamwriter.Close()
        Filestream.Close()
    End Sub

    ''' <summary>
    ''' One file per month in the data directory, named after the pattern Logbook_yyyy-MM.txt.
    ''' </summary>
    Private Function LogFilePath() As String
        LogFilePath = String.Format("{0}{1}Logbook_{2}.txt", Mainform.FokuspokusDataDirectory, System.IO.Path.DirectorySeparatorChar, Date.Now.ToString("yyyy-MM"))
    End Function

    Private Function ReadLog(ByVal fullpath) As Boolean
        Dim er As Boolean = True

        ' An unchanged path skips the reload and goes straight to sorting, so AddLogLine usually
        ' costs no file read.
        If fullpath <> CurrentLog Then
            Try
                ' The file is opened before the grid is touched; if it is missing or cannot be
                ' opened, the old grid and CurrentLog stay as they are and False is returned.
                Dim Filestream As New IO.FileStream(CStr(fullpath), IO.FileMode.Open, IO.FileAccess.Read, IO.FileShare.ReadWrite)
                Dim Streamreader As New IO.StreamReader(Filestream)

                If DgvLog.Rows.Count > 0 Then
                    ' Pending edits of the old log are saved before its rows are cleared.
                    WriteLog()
                    DgvLog.Rows.Clear()
                End If
                DgvLog.Tag = String.Empty

                CurrentLog = fullpath

                Me.Text = Mainform.ClLang.Text("Logbuch") + ": " + System.IO.Path.GetFileNameWithoutExtension(CurrentLog)
                Dim logline As String = String.Empty
                Dim i As Integer

                While Not Streamreader.EndOfStream
                    logline = Streamreader.ReadLine
                    ' The first three characters name the column and the rest is the value, so
                    ' every column name must be exactly three characters long.
                    Dim col As String = Mid(logline, 1, 3)
                    Dim val As String = Mid(logline, 4)
                    ' A "Dat" line starts a new row; every later line until the next "Dat" fills
                    ' cells of that row.
                    If col = "Dat" Then
                        i = DgvLog.Rows.Add
                        DgvLog.Rows(i).Cells("Com").Style.BackColor = DgvLog.RowsDefaultCellStyle.SelectionBackColor
                    End If
                    DgvLog.Rows(i).Cells(col).Value = val
                End While

                Streamreader.Close()
                Filestream.Close()

            Catch ex As Exception
                er = False
            End Try
        End If

        Try
            ' Sorting by date descending puts the newest entry on top; on an empty grid Rows(0)
            ' throws and the Catch ignores it.
            DgvLog.Sort(DgvLog.Columns(0), System.ComponentModel.ListSortDirection.Descending)
            DgvLog.FirstDisplayedCell = DgvLog.Rows(0).Cells(0)
        Catch ex As Exception

        End Try

        Return er
    End Function

#End Region

#Region "Toolstrip Kommandos und Programmende"

    Private Sub FormLog_FormClosing(sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' Unsaved edits are written before the window closes.
        WriteLog()
        My.Settings.LogSizeX = Size.Width
        My.Settings.LogSizeY = Size.Height
        Try
            PrPlanetarium.CloseMainWindow()
        Catch ex As Exception

        End Try

        Dim Col As String = String.Empty
        For Each dgc As DataGridViewColumn In DgvLog.Columns
            ' Two digits per column, read back by FormLog_Load.
            Col &= dgc.DisplayIndex.ToString("00")
        Next
        My.Settings.LogDisplayIndex = Col
    End Sub

    Private Sub DgvLog_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DgvLog.CellEndEdit
        ' Marks the grid as changed so the next WriteLog rewrites the file.
        DgvLog.Tag = "Update"
    End Sub

    Private Sub TsOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TsOpen.Click
        OfdLog.InitialDirectory = System.IO.Path.GetDirectoryName(LogFilePath())
        If OfdLog.ShowDialog = DialogResult.OK Then ReadLog(OfdLog.FileName)
    End Sub

    Private Sub TsCiel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TsCiel.Click
        CielStart()
    End Sub

    ''' <summary>
    ''' Starts the planetarium program at the selected entry, with a field of view chosen from the
    ''' logged focal length.
    ''' </summary>
    Private Sub CielStart()
        If DgvLog.SelectedRows.Count = 0 Then Exit Sub
        Dim FieldWidthArg As String = "-w 120.000 "
        Try
            ' Cells(7) is Foc, e.g. "1.250 mm" under German and "1,250 mm" under English formatting.
            ' The group separator is removed because Val reads "1.250" as 1.25 and "1,250" as 1;
            ' "1250 mm" gives 1250.
            Dim Events As String = DgvLog.SelectedRows(0).Cells(7).Value.ToString.Replace(".", "").Replace(",", "")
            Dim Focus As Single = CSng(Val(Events))
            ' Longer focal lengths give narrower fields, e.g. 35 mm gives "-w 70.000 " and "1.250
            ' mm" (1250) gives "-w 5.000 "; 22 mm or less keeps 120, and an empty cell throws and
            ' falls back to 30.
            If Focus > 22.0! Then FieldWidthArg = "-w 90.000 "
            If Focus > 34.0! Then FieldWidthArg = "-w 70.000 "
            If Focus > 48.0! Then FieldWidthArg = "-w 50.000 "
            If Focus > 130.0! Then FieldWidthArg = "-w 20.000 "
            If Focus > 190.0! Then FieldWidthArg = "-w 15.000 "
            If Focus > 490.0! Then FieldWidthArg = "-w 10.000 "
            If Focus > 999.0! Then FieldWidthArg = "-w 5.000 "
        Catch ex As Exception
            FieldWidthArg = "-w 30.000 "
        End Try

        PrPlanetarium.StartInfo.FileName = My.Settings.ProgPlanetarium
        ' Arguments are built only for ciel.exe; any other program starts with no arguments set
        ' here.
        If System.IO.Path.GetFileName(PrPlanetarium.StartInfo.FileName).ToLower = "ciel.exe" Then
            Dim Datum As String = DgvLog.SelectedRows(0).Cells(0).Value.ToString.Trim
            ' "yyyy-MM-dd HH:mm:ss" becomes "yyyy-MM-ddTHH:mm:ss" for the -d option, giving e.g.
            ' "-w 5.000 -de 12.346 -ar 5.6789 -d yyyy-MM-ddTHH:mm:ss".
            Datum = Datum.Replace(" ", "T")
            Datum = " -d " & Datum
            PrPlanetarium.StartInfo.Arguments = FieldWidthArg & DgvLog.SelectedRows(0).Cells("PoC").Value.ToString & Datum
        End If
        PrPlanetarium.StartInfo.WorkingDirectory = System.IO.Path.GetDirectoryName(My.Settings.ProgPlanetarium)
        Try
            PrPlanetarium.Start()
        Catch ex As Exception
            MessageBox.Show(ex.Message.ToString, Mainform.ClLang.Text("Fehler"), MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

    Private Sub DgvLog_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DgvLog.SelectionChanged
        ' Both the planetarium and the delete commands need a whole selected row.
        If DgvLog.SelectedRows.Count = 0 Then
            TsCiel.Enabled = False
            TsDeleteItem.Enabled = False
        Else
            TsCiel.Enabled = True
            TsDeleteItem.Enabled = True
        End If
    End Sub

    Private Sub DgvLog_CellDoubleClick(sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DgvLog.CellDoubleClick
        CielStart()
    End Sub

    Private Sub TsDeleteItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TsDeleteItem.Click
        DeleteLogItems()
    End Sub

    Private Sub DeleteLogItems()
        If DgvLog.SelectedRows.Count > 0 Then
            If MessageBox.Show(Mainform.ClLang.Text("MsgDeleteItem"), Me.Text, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                ' Marking the grid as changed first makes WriteLog rewrite the file without the
                ' removed rows.
                DgvLog.Tag = "Update"
                Dim drw As DataGridViewRow
                For Each drw In DgvLog.SelectedRows
                    DgvLog.Rows.Remove(drw)
                Next
                WriteLog()
            End If
        End If
    End Sub

    Private Sub TsClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TsClose.Click
        Me.Close()
    End Sub

    Private Sub FormLog_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        Select Case e.KeyCode
            Case Keys.Delete
                DeleteLogItems()
            Case Keys.Escape
                ' Escape only clears the selection, which disables the row commands through
                ' DgvLog_SelectionChanged.
                For Each dgr As DataGridViewRow In DgvLog.SelectedRows
                    dgr.Selected = False
                Next
        End Select
    End Sub

    ''' <summary>
    ''' Scrolls one row for each wheel event, whatever the wheel delta is; at the top or bottom the
    ''' invalid row index throws and the Catch ignores it.
    ''' </summary>
    Private Sub DgvLog_MouseWheel(sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        Try
            If e.Delta < 0 Then
                DgvLog.FirstDisplayedScrollingRowIndex = DgvLog.FirstDisplayedScrollingRowIndex + 1
            Else
                DgvLog.FirstDisplayedScrollingRowIndex = DgvLog.FirstDisplayedScrollingRowIndex - 1
            End If
        Catch ex As Exception

        End Try

    End Sub

    Private Sub TsSkyMap_Click(sender As Object, e As EventArgs) Handles TsSkyMap.Click
        ' Rektaszension,Deklination,Brennweite,Kamera (Webcam/DSLR), (Topocentric Altitude bei Zeitdifferenz d sonst empty 0.)
        If DgvLog.SelectedRows.Count = 0 Then Exit Sub
        Dim De As Double
        Dim Ra As Double
        Dim ArStart As Integer
        Dim Focus As Single

        ' Same focal length parsing as in CielStart.
        Dim Events As String = DgvLog.SelectedRows(0).Cells(7).Value.ToString.Replace(".", "").Replace(",", "")
        Focus = CSng(Val(Events))

        Dim PositionText As String = DgvLog.SelectedRows(0).Cells("PoC").Value.ToString
        ' For "-de 12.345 -ar 5.6789", "-ar" starts at 12. De = Mid(PositionText, 5, 6) =
        ' "12.345", the value after -de, and Ra = Mid(PositionText, 16) = "5.6789", the value
        ' after -ar.
        For Cn As Integer = 1 To Len(PositionText)
            If Mid(PositionText, Cn, 3) = "-ar" Then
                ArStart = Cn
                Exit For
            End If
        Next

        ' Start 5 skips "-de "; ArStart - 6 leaves out the space before "-ar".
        De = Val(Mid(PositionText, 5, ArStart - 6))
        Ra = Val(Mid(PositionText, ArStart + 4))

        Dim CameraUsed As Boolean = False
        ' Only "Webcam" and "DSLR" records count as camera frames; video and observation entries
        ' do not.
        If DgvLog.SelectedRows(0).Cells("Cam").Value.ToString = CameraWebcam Or DgvLog.SelectedRows(0).Cells("Cam").Value.ToString = CameraDslr Then
            CameraUsed = True
        End If
        Mainform.SkyMapShow(Ra, De, Focus, CameraUsed)
    End Sub

#End Region

End Class
