' Loads the saved settings into this form's controls and writes them back, and does the shutdown
' work when the form closes. It also keeps the focus-point list in its own text file, one line per
' point and one fixed-width column per ListView column. Positions are stored as offset,
' zero-padded text, so sorting the list by its text column puts them in numeric order. num2lvi and
' lvi2num convert between that text and plain positions, scaled by FocusSpeed and RefFocusSpeed.
' Open, new and close first ask about unsaved edits when Dataloss is set, and Open_file and
' Save_File share the same column layout.
Imports System.IO

Partial Public Class Mainform
    Inherits System.Windows.Forms.Form

    'Lädt die Einstellungen in die Felder
    Private Sub Settings2Fields()
        ' Any exception from one assignment, for example a stored value outside a NumericUpDown's
        ' Minimum..Maximum, jumps to the empty Catch and skips every later assignment, including
        ' PinCheck.
        Try
            With My.Settings

                'MoveMount
                oldtime = .Focuspulse
                N_Focustime.Value = .Focuspulse
                MWebcam.Checked = .ViewWebcam
                LV_Fokuspunkte.Columns.Item(0).Width = .Columnwidth0
                LV_Fokuspunkte.Columns.Item(1).Width = .Columnwidth1
                LV_Fokuspunkte.Columns.Item(2).Width = .Columnwidth2
                LV_Fokuspunkte.Columns.Item(3).Width = .Columnwidth3
                LV_Fokuspunkte.Columns.Item(4).Width = .Columnwidth4
                LV_Fokuspunkte.Columns.Item(5).Width = .Columnwidth5
                UmrechnungsTip.Text = .UmrechnungsTip

                'Visual Record
                CB_Aufrecht.Checked = .SwNS
                CB_EW.Checked = .SwEW
                oldwidth = .Guidewidth
                N_GuideWidth.Value = .Guidewidth
                MAnschlag.Checked = .Anschlag
                NVrecNrPic.Value = .VRecNrPic
                TbVrecName.Text = .VRecName
                TbVrecFolder.Text = .VRecFolder
                CbVrecExt.Text = .VRecExt
                NVRecNrVid.Value = .VRecNrVid
                NVRecNrFrame.Value = .VrecNrFrame
                NLzbTime.Value = Math.Max(.LzbTime, NLzbTime.Minimum)
                NGuideTolRa.Value = .NGuideTolRa
                NGuideTolDec.Value = .NGuideTolDec
                NGuideNumPics.Value = Math.Max(.GuideNumPics, NGuideNumPics.Minimum)
                NGuideRadius.Value = .GuideRadius

                MPecAktiv.Checked = .PecAktiv

                NDslrPic.Value = .DslrPic
                NDslrTime.Value = .DslrTime
                CbDslrSpiegel.Checked = .DslrSpiegel
                CbDslrRausch.Checked = .DslrRausch
                NDslrSaveTime.Value = .DslrSaveTime

                'Autopano
                CbPanoStartPos.SelectedIndex = .PanoStartPos

                'Guide
                NGuideFactorRa.Value = .GuideFactorRa
                NGuideFactorDec.Value = .GuideFactorDec
                NGuideSkala.Value = .GuideSkala

                ' Has its own Try so a stored tab index the Tabstrip no longer has does not stop
                ' the port check below.
                Try
                    Tabstrip.SelectedIndex = .SelectedTab
                Catch ex As Exception
                End Try

                FormOptions.PinCheck(.PortMont, .PortAdrMont, .Pinout, .Pinin, .PortAdrLzb, .PinLzbMode, .PinLzb, .DslrPort, .DslrPortAdr, .DslrPin)
            End With

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Every port is closed first because a SerialPort's PortName cannot be changed while it is
    ''' open. Only settings that begin with "COM" are applied; any other value leaves the port's
    ''' current name unchanged, and no port is reopened here.
    ''' </summary>
    Private Sub SetPortNames()
        If SerialPortMont.IsOpen Then
            SerialPortMont.Close()
        End If
        If SerialPortLzb.IsOpen Then
            SerialPortLzb.Close()
        End If
        If SerialPortDslr.IsOpen Then
            SerialPortDslr.Close()
        End If

        If My.Settings.PortMont.StartsWith("COM") Then
            If My.Settings.PortMont <> SerialPortMont.PortName Then
                If SerialPortMont.IsOpen Then
                    SerialPortMont.Close()
                End If
                SerialPortMont.PortName = My.Settings.PortMont
            End If
        End If

        If My.Settings.PortLzb.StartsWith("COM") Then
            If My.Settings.PortLzb <> SerialPortLzb.PortName Then
                SerialPortLzb.PortName = My.Settings.PortLzb
            End If
        End If

        If My.Settings.DslrPort.StartsWith("COM") Then
            If My.Settings.DslrPort <> SerialPortDslr.PortName Then
                SerialPortDslr.PortName = My.Settings.DslrPort
            End If
        End If
    End Sub

    ''' <summary>
    ''' The order matters: focusing, PEC training and guiding are stopped and the mount may be
    ''' parked while the LX200 link is still up, and only then is it disconnected. The unsaved-data
    ''' prompt never cancels the close; answering No, or cancelling the save dialog, closes without
    ''' saving the list.
    ''' </summary>
    Private Sub Mainform_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        TimerMoonTrack.Stop()
        FormWebcam.MDslrExt.Checked = False
        FormWebcam.MWebcamExt.Checked = False
        FormWebcam.MWebcam.Checked = False
        FocusStop()
        MPecTrnStop()
        Lx200_Send(LGuideStop)

        ' Same test as StartsWith("COM") elsewhere: the park question is asked only when the mount
        ' uses a serial port.
        If Strings.Mid(My.Settings.PortMont, 1, 3) = "COM" Then
            If (MessageBox.Show(ClLang.Text("Parken"), ClLang.Text("Teleskopsteuerung"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.DefaultDesktopOnly, False) = Windows.Forms.DialogResult.Yes) Then
                Lx200_Send(LPark)
            End If
        End If

        Lx200_Trennen()
        saveSettings()
        SwitchOn(My.Settings.PortAdrLzb, My.Settings.PinLzb, My.Settings.PortLzb, My.Settings.ComLzbExp)

        If Dataloss Then
            Dim Result As System.Windows.Forms.DialogResult
            Result = MessageBox.Show(ClLang.Text("VorherSichern"), ClLang.Text("Warnung"), MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If Result = Windows.Forms.DialogResult.Yes Then
                If OpenFile <> Nothing Then
                    Save_File(OpenFile)
                Else
                    If SaveFileDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
                        Save_File(SaveFileDialog.FileName)
                    End If
                End If
            End If
        End If

        DslrShutterOff()
        If SerialPortDslr.IsOpen Then
            SerialPortDslr.Close()
        End If

        ClSettings.Save()
        TempDelete()
    End Sub

    ''' <summary>
    ''' Reverse of Settings2Fields. It also stores the guide and track speed indexes, which the load
    ''' above does not set, and Save writes everything to the user settings file right away.
    ''' </summary>
    Public Sub saveSettings()
        With My.Settings
            .Columnwidth0 = LV_Fokuspunkte.Columns.Item(0).Width
            .Columnwidth1 = LV_Fokuspunkte.Columns.Item(1).Width
            .Columnwidth2 = LV_Fokuspunkte.Columns.Item(2).Width
            .Columnwidth3 = LV_Fokuspunkte.Columns.Item(3).Width
            .Columnwidth4 = LV_Fokuspunkte.Columns.Item(4).Width
            .Columnwidth5 = LV_Fokuspunkte.Columns.Item(5).Width
            .Focuspulse = N_Focustime.Value

            .SwNS = CB_Aufrecht.Checked
            .SwEW = CB_EW.Checked
            .Guidewidth = N_GuideWidth.Value
            .GuideSpeedIndex = CB_GuideSpeed.SelectedIndex
            .TrackSpeedIndex = CB_Trackspeed.SelectedIndex

            .VrecNrFrame = NVRecNrFrame.Value
            .VRecName = TbVrecName.Text
            .VRecExt = CbVrecExt.Text
            .VRecNrVid = NVRecNrVid.Value
            .VRecFolder = TbVrecFolder.Text
            .VRecNrPic = NVrecNrPic.Value
            .LzbTime = NLzbTime.Value

            .Anschlag = MAnschlag.Checked
            .NGuideTolRa = NGuideTolRa.Value
            .NGuideTolDec = NGuideTolDec.Value
            .GuideNumPics = NGuideNumPics.Value
            .GuideRadius = NGuideRadius.Value

            .PecAktiv = MPecAktiv.Checked

            .DslrPic = NDslrPic.Value
            .DslrTime = NDslrTime.Value
            .DslrSpiegel = CbDslrSpiegel.Checked
            .DslrRausch = CbDslrRausch.Checked
            .DslrSaveTime = NDslrSaveTime.Value

            .PanoStartPos = CbPanoStartPos.SelectedIndex

            .SelectedTab = Tabstrip.SelectedIndex
            .GuideFactorRa = NGuideFactorRa.Value
            .GuideFactorDec = NGuideFactorDec.Value
            .GuideSkala = NGuideSkala.Value

            .Save()
        End With
    End Sub

    ''' <summary>
    ''' A stored path is replaced only when that file no longer exists and the program is found in
    ''' its default place under Program Files; otherwise the setting stays as it is, even if it is
    ''' empty or wrong.
    ''' </summary>
    Private Sub FindPrograms()
        Dim progdirDslr As String
        Dim progdir As String = (FileIO.SpecialDirectories.ProgramFiles & "\Ciel\Ciel.exe")
        If Not System.IO.File.Exists(My.Settings.ProgPlanetarium) Then
            If System.IO.File.Exists(progdir) Then My.Settings.ProgPlanetarium = progdir
        End If
        progdirDslr = (FileIO.SpecialDirectories.ProgramFiles & "\Canon\EOSViewerUtility\EosViewer.exe")
        If Not System.IO.File.Exists(My.Settings.ProgDslr) Then
            If System.IO.File.Exists(progdirDslr) Then My.Settings.ProgDslr = progdirDslr
        End If
    End Sub

    ''' <summary>
    ''' Undoes the 50000000000 offset of num2lvi without scaling for focus speed. Example:
    ''' "50000000123.5" gives 123.5 and returns "0000000123.5000"; text that does not parse comes
    ''' back as given.
    ''' </summary>
    Public Function numright(ByVal text As String)
        'Numerischer Ausdruck mit führenden Nullen auf 10 Stellen und 4 Nachkommastellen
        Try
            Return (Decimal.Parse(text) - 50000000000D).ToString("0000000000.0000")
        Catch ex As Exception
            Return text
        End Try
    End Function

    Public Function num2lvi(ByVal position As Double) As String
        'Umwandlung des Parameters position von millisec. in:
        'Numerischen Ausdruck mit führenden Nullen auf 10 Stellen und 4 Nachkommastellen
        Dim nPosition As Decimal

        If FocusSpeed > 0 Then
            ' With FocusSpeed 2 and RefFocusSpeed 4, a position of 100 becomes 200 before the
            ' offset is added, which lvi2num takes off again. A FocusSpeed of zero or less leaves
            ' the position unscaled.
            nPosition = position * RefFocusSpeed / FocusSpeed
        Else
            nPosition = position
        End If

        ' The large offset keeps positions positive and at the same number of integer digits, so
        ' the ListView's text sort matches numeric order. Example: 200 becomes "50000000200.0000".
        nPosition = nPosition + 50000000000D
        Dim txt As String
        txt = nPosition.ToString("0000000000.0000")
        Return txt
    End Function

    ''' <summary>
    ''' Inverse of num2lvi. Example: "50000000200.0000" with FocusSpeed 2 and RefFocusSpeed 4 gives
    ''' 200 * 2 / 4 = 100. If FocusSpeed is 0, every result is 0. Only text that does not parse is
    ''' caught: the user sees a message and the result is 0.
    ''' </summary>
    Public Function lvi2num(ByVal text As String) As Double
        Dim numtext As Double
        Dim resultat As Double
        Dim lvitext As String

        Try
            'Umwandlung des ListViewItems in:
            '   Double mit 4 Nachkommastellen
            'Paramter ohne führende Nullen.

            '1. Umwandlung des Textes in numerischen Ausdrucks
            lvitext = Mid(text, 1, 20)      'erster Teil der Eingabe aus der Maske
            ' Double.Parse uses the current culture, the same culture Save_File used to write the
            ' numbers.
            numtext = Double.Parse(lvitext) 'lvitext als double

            '2. Entfernen der führenden Nullen
            numtext = numtext - 50000000000D

            '3. Umrechnung der Fokusgeschwindigkeit
            resultat = numtext * FocusSpeed / RefFocusSpeed

            lvi2num = resultat
            Exit Function
        Catch ex As Exception
            MessageBox.Show(ClLang.Text("UmrechnungNichtMoeglich") + RefFocusSpeed.ToString, ClLang.Text("Fehler"))
            lvi2num = 0
        End Try

    End Function

    ''' <summary>
    ''' An nLen longer than the text returns the whole text.
    ''' </summary>
    Private Function Rightstr(ByVal sText As String, _
     ByVal nLen As Integer) As String
        'die rechten nlen zeichen aus Text ermitteln

        If (nLen > sText.Length) Then nLen = sText.Length
        Return sText.Substring(sText.Length - nLen)
    End Function

    ''' <summary>
    ''' Removes trailing spaces from the fixed-width columns. Example: "abc  " starts with i = 5,
    ''' steps back past the two spaces to i = 3 and returns "abc"; text that is all spaces, empty or
    ''' Nothing returns "".
    ''' </summary>
    Private Function stringshort(ByVal str As String) As String
        Dim i As Integer
        Dim result As String

        ' Appending a space and subtracting one gives the length of str and also works when str is
        ' Nothing, where it gives 0.
        i = Len(str & " ") - 1

        Do While i > 0
            If Mid(str, i, 1) = " " Then
                i -= 1
            Else
                Exit Do
            End If
        Loop

        If i > 0 Then
            result = Strings.Mid(str, 1, i)
        Else
            result = ""
        End If

        Return result
    End Function

    ''' <summary>
    ''' Returns Focus as a distance from the lowest position in the list. Example: items at 100 and
    ''' 250 with Focus 250 give 150 formatted with IntegerMask plus " ms". An empty list returns
    ''' Nothing.
    ''' </summary>
    Private Function RelPositionStr(ByVal Focus As Double) As String
        'Ausgabe als string der Differenz zum kleinsten Wert eines ListView
        Dim i As Integer
        Dim Offset As String
        ' Starts at Integer.MaxValue so the first item's position always replaces it.
        Dim Position As Double = 2147483647


        'Focusoffset ermitteln
        Dim Items As Integer = LV_Fokuspunkte.Items.Count - 1
        Dim NotEmpty As Boolean = False
        ' An exception leaves the loop early; the minimum found so far is kept, and NotEmpty is
        ' set only once an item has been read.
        Try
            For i = 0 To Items

                If Position > lvi2num(LV_Fokuspunkte.Items.Item(i).Text) Then
                    Position = lvi2num(LV_Fokuspunkte.Items.Item(i).Text)
                End If
                NotEmpty = True

            Next
        Catch ex As Exception
        End Try

        'Ausgabe der Position als Offset zur Reffokusposition
        If NotEmpty Then
            Offset = (Focus - Position).ToString(IntegerMask) & " ms"
        Else
            Offset = Nothing
        End If

        Return Offset

    End Function

    ''' <summary>
    ''' Without unsaved data Result is set to OK so the open goes ahead. With unsaved data either
    ''' answer goes on to the open dialog, and Yes still goes ahead when the save dialog is
    ''' cancelled.
    ''' </summary>
    Private Sub ÖffnenToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ÖffnenToolStripButton.Click, ÖffnenToolStripMenuItem.Click
        Dim Result As System.Windows.Forms.DialogResult
        Dim SaveText As String = Nothing

        If Dataloss Then
            Result = MessageBox.Show(ClLang.Text("VorherSichern"), ClLang.Text("Warnung"), MessageBoxButtons.YesNo, MessageBoxIcon.Question)

            If Result = Windows.Forms.DialogResult.Yes Then
                If OpenFile <> Nothing Then
                    Save_File(OpenFile)
                    SaveText = ClLang.Text("DatenGesichert") & " - "
                Else
                    If SaveFileDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
                        Save_File(SaveFileDialog.FileName)
                        SaveText = ClLang.Text("DatenGesichert") & " - "
                    Else
                        SaveText = Nothing
                    End If
                End If
            End If
        Else
            Result = Windows.Forms.DialogResult.OK
        End If

        If Result <> Windows.Forms.DialogResult.Cancel Then
            If My.Settings.Initialdirectory <> String.Empty Then
                OpenFileDialog.InitialDirectory = My.Settings.Initialdirectory
            Else
                ' The last stored directory is preferred; FokuspokusDataDirectory is used only
                ' when none is stored.
                OpenFileDialog.InitialDirectory = FokuspokusDataDirectory
            End If

            If OpenFileDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
                Try
                    Open_file(OpenFileDialog.FileName, SaveText)
                    ' SyncItem is reset only after a successful load, so no earlier list entry
                    ' stays selected for syncing.
                    My.Settings.SyncItem = -1
                Catch ex As Exception
                    MessageBox.Show(ClLang.Text("DateiNichtVorhanden"), ClLang.Text("Fehler"))
                End Try
            Else
                TSS_Message.Text = ClLang.Text("DateiNichtOffen")
            End If

        Else
            TSS_Message.Text = ClLang.Text("DateiNichtOffen")

        End If
    End Sub

    ''' <summary>
    ''' The file's first line must start with FocusSpeedTag, or the list is left as it was. A HubTag
    ''' line may follow; every other line is one point in six 20-character columns (position, then
    ''' the five text columns), which is the layout Save_File writes.
    ''' </summary>
    Private Sub Open_file(ByVal filename As String, ByVal savetext As String)
        Dim sr As StreamReader = New StreamReader(filename)
        Dim line As String
        Dim LineNumber As Integer
        Dim Dataexist As Boolean
        Dim Dataset As ListViewItem
        Dim i As Integer

        Dataexist = False
        LineNumber = 0

        LV_Fokuspunkte.BeginUpdate()

        Try
            Do While Not sr.EndOfStream
                LineNumber = LineNumber + 1
                Dataset = New ListViewItem
                line = sr.ReadLine
                ' The header check and the clearing happen only on the first line, so the old list
                ' survives a file that is rejected.
                If LineNumber = 1 Then
                    If Mid(line, 1, Len(FocusSpeedTag)) <> FocusSpeedTag Then
                        MessageBox.Show(ClLang.Text("MsgKeineOkulare"), ClLang.Text("Fehler"), MessageBoxButtons.OK, MessageBoxIcon.Error)
                        LV_Fokuspunkte.EndUpdate()
                        sr.Close()
                        Exit Sub
                    End If

                    'Bei Datei erster Zeile: Liste leeren, Fokusgeschwindigkeit aus der Datei lesen
                    Dim Items As Integer = LV_Fokuspunkte.Items.Count - 1

                    If i >= 0 Then
                        ' RemoveAt(0), repeated once for each item counted before the loop,
                        ' empties the list whatever its length.
                        For i = 0 To Items
                            LV_Fokuspunkte.Items.RemoveAt(0)
                            OpenFile = Nothing
                        Next
                    End If
                    B_SyncFocus.Enabled = False
                    B_GoFocus.Enabled = False
                    FocusSpeed = 0
                    N_Hub.Value = N_Hub.Minimum
                End If
                ' Tag lines are checked on every line, so a later FocusSpeedTag line overrides the
                ' one in the header.
                If Mid(line, 1, Len(FocusSpeedTag)) = FocusSpeedTag Then 'und auch das Format beachten
                    FocusSpeed = Double.Parse(Mid(line, (Len(FocusSpeedTag) + 1), Len(line) - Len(FocusSpeedTag)))
                    TB_Speed.Text = FocusSpeed.ToString(SpeedMask)

                ElseIf Mid(line, 1, Len(HubTag)) = HubTag Then 'und auch das Format beachten
                    ' N_Hub throws if the stored value is outside its range; the error goes to the
                    ' caller like any other parse error.
                    N_Hub.Value = Decimal.Parse(Mid(line, (Len(HubTag) + 1), Len(line) - Len(HubTag)))
                    TB_Speed.Text = FocusSpeed.ToString(SpeedMask)

                Else
                    ' Mid returns the rest of the line or "" when a line is shorter, so short
                    ' lines give empty columns and no error.
                    Dataset.Text = stringshort(Mid(line, 1, 20))
                    Dataset.SubItems.Add(stringshort(Mid(line, 21, 20)))
                    Dataset.SubItems.Add(stringshort(Mid(line, 41, 20)))
                    Dataset.SubItems.Add(stringshort(Mid(line, 61, 20)))
                    Dataset.SubItems.Add(stringshort(Mid(line, 81, 20)))
                    Dataset.SubItems.Add(stringshort(Mid(line, 101, 20)))
                    Dataexist = True
                    LV_Fokuspunkte.Items.Add(Dataset)

                End If
            Loop
        Catch ex As Exception
            ' The reader is closed and the list drawn again before the caller shows its error.
            sr.Close()
            ' The list is redrawn and the reader closed before the exception is rethrown, so the
            ' caller's message is not shown with the ListView still suspended.
            LV_Fokuspunkte.EndUpdate()
            Throw
        End Try

        sr.Close()
        ' Items are sorted by their offset position text only after all of them have been added.
        LV_Fokuspunkte.Sorting = SortOrder.Ascending
        LV_Fokuspunkte.EndUpdate()
        ' This call already sets OpenFile to filename, so an empty file also becomes the open
        ' file, although it is not stored as the last file.
        Filename_ausgeben(filename)
        If Dataexist Then
            ' The directory the dialog started in is stored, not the directory of the chosen file.
            My.Settings.Initialdirectory = OpenFileDialog.InitialDirectory

            'Dem Verzeichnis das Filename zuweisen
            My.Settings.Filename = filename
            OpenFile = filename
            EmptyListEnable(True)
            TSS_Message.Text = savetext & ClLang.Text("DateiOffen")
            Dataloss = False
        Else
            TSS_Message.Text = savetext & ClLang.Text("DateiLeer")
            EmptyListEnable(False)
        End If
        ' Resets the current focus position to zero and shows it on the position bar.
        CurrentFocus = 0
        PB_FocusPosition_Set(CurrentFocus)
        Tabstrip.SelectTab("Focuspoints")

        'Ausgabe des Filename in der Titelleiste
        Filename_ausgeben(OpenFile)
    End Sub

    ''' <summary>
    ''' Saves without asking when a file is already open; otherwise asks for a name starting in the
    ''' data directory.
    ''' </summary>
    Private Sub SpeichernToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SpeichernToolStripButton.Click, SpeichernToolStripMenuItem.Click
        If OpenFile <> Nothing Then
            Save_File(OpenFile)
        Else
            SaveFileDialog.InitialDirectory = FokuspokusDataDirectory
            If SaveFileDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
                Save_File(SaveFileDialog.FileName)
            Else
                TSS_Message.Text = ClLang.Text("DateiNichtGesichert")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Writes the speed line first because Open_file rejects files that do not start with
    ''' FocusSpeedTag. The hub line is written only for values above 0, and each item becomes six
    ''' columns of exactly 20 characters. StreamWriter replaces an existing file.
    ''' </summary>
    Private Sub Save_File(ByVal filename As String)
        Dim ZZ As Integer 'Number of ListViewItems
        Dim j As Integer
        Dim k As Integer
        Dim line As String
        Dim element As String
        Dim space As String = "                                       "

        ZZ = 0
        k = 0
        Dim sw As StreamWriter = New StreamWriter(filename)

        'First Line: Fokusgeschwindigkeit
        line = FocusSpeedTag & FocusSpeed.ToString

        sw.WriteLine(line)

        ' When no hub line is written, Open_file keeps N_Hub at the Minimum it set on the first
        ' line.
        If N_Hub.Value > 0 Then
            line = HubTag & N_Hub.Value.ToString

            sw.WriteLine(line)
        End If

        'File überschreiben ( evtl. Löschung des ListView )
        j = LV_Fokuspunkte.Items.Count - 1

        For ZZ = 0 To j
            line = LV_Fokuspunkte.Items.Item(ZZ).Text
            ' Appending 39 spaces and cutting at 20 pads short text and cuts longer text, so the
            ' next column always starts at character 21.
            line = Mid(line & space, 1, 20)

            'Spalten durchgehen und den Wert eintragen
            For k = 1 To 5
                ' Each item needs five subitems; an item with fewer throws here and the file is
                ' left partly written.
                element = LV_Fokuspunkte.Items.Item(ZZ).SubItems.Item(k).Text
                line = line & Mid(element & space, 1, 20)
            Next
            'linie in file schreiben
            sw.WriteLine(line)
        Next

        Dataloss = False
        sw.Close()
        'Ausgabe des Filename in der Titelleiste
        Filename_ausgeben(filename)

        'Dem Verzeichnis das Filename zuweisen
        My.Settings.Filename = filename
        ' This stores the full file name; the Save As handler replaces it with the directory
        ' afterwards.
        My.Settings.Initialdirectory = filename
        TSS_Message.Text = ClLang.Text("DatenGesichert")

    End Sub

    ''' <summary>
    ''' The directory is stored after Save_File so it overrides the full path that Save_File put
    ''' into Initialdirectory.
    ''' </summary>
    Private Sub SpeichernunterToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SpeichernunterToolStripMenuItem.Click
        SaveFileDialog.InitialDirectory = FokuspokusDataDirectory
        SaveFileDialog.Title = SpeichernunterToolStripMenuItem.Text
        If SaveFileDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Save_File(SaveFileDialog.FileName)
            My.Settings.Initialdirectory = System.IO.Path.GetDirectoryName(SaveFileDialog.FileName)
        Else
            TSS_Message.Text = ClLang.Text("DateiNichtGesichert")
        End If
    End Sub

    Private Sub Filename_ausgeben(ByVal filename As String)
        'Datei als geöffnet in Überschrift bestimmen
        OpenFile = filename
        ' With filename Nothing, GetFileName returns Nothing and the title keeps only the program
        ' name.
        Me.Text = "Fokuspokus - " & System.IO.Path.GetFileName(filename)
    End Sub


    Private Sub TSB_Neu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSB_Neu.Click, NeuToolStripMenuItem.Click
        new_file()
    End Sub

    ''' <summary>
    ''' Uses the same unsaved-data prompt as the open handler.
    ''' </summary>
    Private Sub new_file()
        Dim Result As System.Windows.Forms.DialogResult
        Dim SaveText As String = Nothing

        If Dataloss = True Then
            Result = MessageBox.Show(ClLang.Text("VorherSichern"), ClLang.Text("Warnung"), MessageBoxButtons.YesNo, MessageBoxIcon.Question)

            If Result = Windows.Forms.DialogResult.Yes Then
                If OpenFile <> Nothing Then
                    Save_File(OpenFile)
                    SaveText = ClLang.Text("DatenGesichert") & " - "
                Else
                    If SaveFileDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
                        Save_File(SaveFileDialog.FileName)
                        SaveText = ClLang.Text("DatenGesichert") & " - "
                    Else
                        SaveText = Nothing
                    End If
                End If
            End If
        Else
            Result = Windows.Forms.DialogResult.OK
        End If

        ' The list is cleared when the user chose to save (Yes, even if the save dialog was
        ' cancelled) or when nothing was unsaved (OK). A No answer leaves the list and the file
        ' unchanged.
        If Result = Windows.Forms.DialogResult.Yes Or Result = Windows.Forms.DialogResult.OK Then
            LV_Fokuspunkte.BeginUpdate()

            'Alle Einträge löschen
            Dim i As Integer
            Dim Items = LV_Fokuspunkte.Items.Count - 1

            If Items >= 0 Then
                For i = 0 To Items
                    LV_Fokuspunkte.Items.RemoveAt(0)
                Next
            End If

            LV_Fokuspunkte.EndUpdate()
            OpenFile = Nothing

            ' With FocusSpeed back at 0 the Speed tab is selected, where a new speed can be
            ' entered before points are added.
            FocusSpeed = 0
            N_Hub.Value = N_Hub.Minimum
            TB_Speed.Text = Nothing
            EmptyListEnable(False)
            B_GoFocus.Enabled = False
            Tabstrip.SelectTab("Speed")
            MAnschlag.Checked = False
            TSB_Anschlag.Checked = False
            TSS_Message.Text = SaveText & ClLang.Text("NeueDatei")
            Dataloss = False
        End If

        If Result = Windows.Forms.DialogResult.Cancel Then
            TSS_Message.Text = ClLang.Text("KeineNeueDatei")
        End If
    End Sub

    ''' <summary>
    ''' Opens the edit dialog for the focused row. The position is shown relative to the lowest
    ''' point and is read-only here: only columns 1 to 5 are copied back, and only OK marks the data
    ''' as unsaved.
    ''' </summary>
    Private Sub LV_Fokuspunkte_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmSelect.Click, LV_Fokuspunkte.DoubleClick
        'Bearbeitungsfenster aufrufen
        Dim Pos As New FormFokuspunkt

        SetColor(Pos)
        ClLang.UiTranslate(Pos)
        Pos.TB_Fokuspunkt.Text = RelPositionStr(lvi2num(LV_Fokuspunkte.FocusedItem.SubItems.Item(0).Text))
        Pos.TB_Okular.Text = LV_Fokuspunkte.FocusedItem.SubItems.Item(1).Text
        Pos.TB_Adapter.Text = LV_Fokuspunkte.FocusedItem.SubItems.Item(2).Text
        Pos.TB_Barlow.Text = LV_Fokuspunkte.FocusedItem.SubItems.Item(3).Text
        Pos.TB_Position.Text = LV_Fokuspunkte.FocusedItem.SubItems.Item(4).Text
        Pos.TB_Bemerkung.Text = LV_Fokuspunkte.FocusedItem.SubItems.Item(5).Text
        Pos.Label7.Visible = False
        Pos.TB_FokuspunktAlt.Visible = False

        Dim answer As System.Windows.Forms.DialogResult
        answer = Pos.ShowDialog()

        If answer = Windows.Forms.DialogResult.OK Then
            LV_Fokuspunkte.FocusedItem.SubItems.Item(1).Text = Pos.TB_Okular.Text
            LV_Fokuspunkte.FocusedItem.SubItems.Item(2).Text = Pos.TB_Adapter.Text
            LV_Fokuspunkte.FocusedItem.SubItems.Item(3).Text = Pos.TB_Barlow.Text
            LV_Fokuspunkte.FocusedItem.SubItems.Item(4).Text = Pos.TB_Position.Text
            LV_Fokuspunkte.FocusedItem.SubItems.Item(5).Text = Pos.TB_Bemerkung.Text
            Dataloss = True
        End If

        ' Setting Sorting to None and back to Ascending makes the ListView sort again after the
        ' edit.
        LV_Fokuspunkte.Sorting = SortOrder.None
        LV_Fokuspunkte.Sorting = SortOrder.Ascending
        FocusTimeFocus()

        Pos = Nothing
        LV_Fokuspunkte_focus_reset()
    End Sub

End Class
