' Event handlers and helpers for the webcam form's menus, file deletion, EXIF tagging, drift
' tracking and capture interop. The menu handlers read the NPixel and NBrennweite values and
' menus, and toggle the deletion entry depending on whether Currentfile exists on disk. Raw files
' are queued in ExifList by ExifUpdate, and ExifTool then runs exiftool.exe on the head of that
' queue. Each Exited event removes that head and calls ExifTool again, so the files are handled
' one at a time until the list is empty. TimerDrift moves TargetX/TargetY a little on each tick
' and shows the result through TssZielAusgeben.
Imports System.Math
Imports System.Text.RegularExpressions

Partial Public Class FormWebcam
    Inherits System.Windows.Forms.Form

#Region "Eigene Deklarationen"


    ''' <summary>
    ''' Holds one point as two Double coordinates, so positions can lie between pixel centres.
    ''' </summary>
    Private Structure SubPix
        Dim X As Double
        Dim Y As Double
    End Structure

#End Region


#Region " Kontextmenu bei gedruckter linker Maustaste aufrufen"

    ''' <summary>
    ''' The menu and its sender are reached through late binding, so this works for any control that
    ''' has a ContextMenuStrip, Height and value member.
    ''' </summary>
    Private Sub ContextMenuShowOn_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) _
    Handles NPixel.MouseClick, NBrennweite.MouseClick


        '
        ' Kontextmenue von linker Taste aufrufen ausser live Bild
        '
        If sender.contextmenustrip Is Nothing = False And e.Button = Windows.Forms.MouseButtons.Left Then

            ' anzeigen oder ausblenden
            If sender.contextmenustrip.visible = True Then
                ' A second left click on a control whose menu is already open closes the menu
                ' instead of showing it again.
                sender.contextmenustrip.hide()
            Else
                ' Passing the control's Height as the Y offset places the menu just below the
                ' control.
                sender.contextmenustrip.show(sender, 0, sender.Height)

                ' gleichen wert prüfen und markieren
                Dim czEnd, cz As Integer
                ' Items are compared by text with the control's value, so the entry that matches
                ' the current setting is highlighted.
                czEnd = sender.contextmenustrip.items.count - 1
                ' A sender without a value member, or an item without text, throws here; the empty
                ' Catch then just skips the highlighting.
                Try
                    For cz = 0 To czEnd
                        If sender.contextmenustrip.items(cz).text = sender.value.ToString Then
                            sender.contextmenustrip.items(cz).select()
                        End If
                    Next
                Catch ex As Exception
                End Try
            End If

        End If
    End Sub

    ''' <summary>
    ''' Only the first three items are refreshed, and only for settings above zero, so a zero
    ''' setting leaves that slot's existing text in place.
    ''' </summary>
    Private Sub CmPixel_Opening(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) _
    Handles CmPixel.Opening
        '
        ' freien platz im submenue fuellen
        '
        If My.Settings.PixelWebcam > 0 Then
            CmPixel.Items(0).Text = My.Settings.PixelWebcam.ToString
        End If
        If My.Settings.PixelDslr > 0 Then
            CmPixel.Items(1).Text = My.Settings.PixelDslr.ToString
        End If
        If My.Settings.PixelKamera > 0 Then
            CmPixel.Items(2).Text = My.Settings.PixelKamera
        End If
    End Sub

    ''' <summary>
    ''' One handler serves all three pixel items; the clicked item's text, as written by
    ''' CmPixel_Opening, becomes the new NPixel value.
    ''' </summary>
    Private Sub CmPixel1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles CmPixel1.Click, CmPixel2.Click, CmPixel3.Click
        '
        ' Pixel setzen
        '
        NPixel.Value = Double.Parse(sender.text)
    End Sub

#End Region

#Region "Nummeric ausserhalb Text hintergrund anpassen"

    Private Sub DropDownOpening(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles MAnzeige.DropDownOpening, DateiToolStripMenuItem.DropDownOpening, ExtrasToolStripMenuItem.DropDownOpening, BearbeitenToolStripMenuItem.DropDownOpening

        ' While a menu is open its fore colour is set to the main form's back colour;
        ' DropDownClosed restores it.
        sender.forecolor = Mainform.BackColor

        '
        ' menupunkt löschen
        '
        If IO.File.Exists(Currentfile) Then
            ' The delete entry is enabled only when Currentfile exists on disk at the moment the
            ' menu opens.
            MDeleteImage.Enabled = True
        Else
            MDeleteImage.Enabled = False
        End If

    End Sub

    Private Sub DropDownClosed(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles MAnzeige.DropDownClosed, DateiToolStripMenuItem.DropDownClosed, ExtrasToolStripMenuItem.DropDownClosed, BearbeitenToolStripMenuItem.DropDownClosed
        sender.forecolor = Mainform.ForeColor
    End Sub

    Private Sub ForeColorContrast_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) _
    Handles BBarlow.Paint, BFokushilfe.Paint

    End Sub

#End Region

    '
    '--------------------------------------------------------------------------------
    '
#Region "Bildbearbeitung"

    ''' <summary>
    ''' Only 48-bit RGB bitmaps are changed; any other format, or Nothing, falls through to the
    ''' timing output alone.
    ''' </summary>
    Private Sub ImageFilter48(ByVal bmp As Bitmap)
        '
        ' bildbearbeitung
        '
        ' not in use
        '
        Dim zeit As Date

        zeit = Date.Now

        If bmp Is Nothing = False Then
            If bmp.PixelFormat = System.Drawing.Imaging.PixelFormat.Format48bppRgb Then

                '
                ' MousePointer
                '
                Dim PointerBefore As Cursor
                PointerBefore = Me.Cursor
                Me.Cursor = Cursors.AppStarting

                '
                ' alle Pixel kopieren
                '
                Dim bmp_rect As Rectangle
                bmp_rect = New Rectangle(0, 0, bmp.Width, bmp.Height)
                Dim bmp_data As System.Drawing.Imaging.BitmapData
                bmp_data = bmp.LockBits(bmp_rect, System.Drawing.Imaging.ImageLockMode.ReadWrite, bmp.PixelFormat)
                Dim bmp_scan0 As IntPtr = bmp_data.Scan0


                Dim Breite, Hoehe As Integer
                Breite = bmp.Width
                Hoehe = bmp.Height

                ' One Short is read per colour channel (three per pixel), counted from width times
                ' height.
                Dim anzBytes As Integer = Breite * Hoehe * 3

                Dim bmp_bytes(0 To anzBytes - 1) As Short
                System.Runtime.InteropServices.Marshal.Copy(bmp_scan0, bmp_bytes, 0, anzBytes)

                ' Stücke

                Dim y As Integer
                ' CInt(32767 / Sqrt(32767)) equals CInt(181.02), which is 181, so the table maps
                ' 0..32767 onto about 0..32764: for example 10000 gives Sqrt 100 times 181, which
                ' is 18100.
                Dim nMaximumBrightness As Integer = CInt(32767 / Math.Sqrt(32767))
                Dim SqrtTabelle(32767) As Short
                Dim upperbound As Object

                ' Nachschlagetabellen zur Wurzelberechnung anlegen
                upperbound = SqrtTabelle.GetUpperBound(0)
                For y = 0 To upperbound
                    ' Precomputing square roots for every possible channel value replaces a Sqrt
                    ' call per channel with a single array lookup.
                    SqrtTabelle(y) = Math.Sqrt(y) * nMaximumBrightness
                Next y

                upperbound = anzBytes - 1
                For y = 0 To upperbound
                    ' Each channel value serves as an index into the table, which brightens dark
                    ' values much more than bright ones.
                    bmp_bytes(y) = SqrtTabelle(bmp_bytes(y))
                Next

                '
                ' neuer pixelwert
                '
                System.Runtime.InteropServices.Marshal.Copy(bmp_bytes, 0, bmp_scan0, anzBytes)
                ' UnlockBits must follow the copy back, or the bitmap stays locked for later
                ' drawing.
                bmp.UnlockBits(bmp_data)

                bmp = Mainform.ClBmpEd.Bmp2RGB24(bmp)

                Me.Cursor = PointerBefore
            End If
        End If

        Debug.Print("Differenz " & zeit.Subtract(Date.Now).ToString)
    End Sub

#End Region

#Region "Webcam GuideRausch"

    ''' <summary>
    ''' The timer acts as a one-shot: it stops itself on its first tick.
    ''' </summary>
    Private Sub TimerDslrGuideRausch_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles TimerDslrGuideRausch.Tick
        '
        ' eins der bilder von dslr, oder webcam ist schneller, welches gibt es 2sek später
        ' immer die webcam nehmen

        TimerDslrGuideRausch.Stop()
        ' Guiding runs only if an image arrived since the last tick and MWebcam is not checked.
        If Me.NeuesBildDa = True And Me.MWebcam.Checked = False Then
            AutoGuide(PbWebcam.Image)
        End If
        ' The flag is cleared in every case, so each image triggers at most one guiding pass.
        Me.NeuesBildDa = False

    End Sub

#End Region

#Region "image löschen"

    Private Sub PbWebcam_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) _
    Handles PbWebcam.MouseUp
        ' The cursor is loaded from the program directory once and reused on every mouse up.
        Me.PbWebcam.Cursor = CursorCross()
    End Sub

    ''' <summary>
    ''' Deletion from the menu goes through DeleteCurrentFile, which checks that the file still
    ''' exists.
    ''' </summary>
    Private Sub MDeleteImage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles MDeleteImage.Click
        DeleteCurrentFile()
    End Sub

    Private Sub DeleteCurrentFile()
        '
        ' löscht aktuelles bild
        '
        If IO.File.Exists(Currentfile) Then
            ' DeleteActive stays True only while the shell operation runs, and is reset afterwards
            ' whatever the result.
            DeleteActive = True
            If DeleteFilesToRecycleBin(Currentfile) Then
                ' Currentfile is cleared only when the recycle-bin move reports success, so a
                ' failed or cancelled delete keeps the path.
                Currentfile = String.Empty
            End If
        End If
        DeleteActive = False
    End Sub

    ''' <summary>
    ''' Pack:=1 with sequential layout fixes the field order and spacing for passing this structure
    ''' to SHFileOperation.
    ''' </summary>
    <System.Runtime.InteropServices.StructLayout(System.Runtime.InteropServices.LayoutKind.Sequential, Pack:=1)>
    Private Structure SHFILEOPSTRUCT
        Dim hwnd As Int32
        Dim wFunc As Int32
        Dim pFrom As String
        Dim pTo As String
        Dim fFlags As Int16
        Dim fAborted As Boolean
        Dim hNameMaps As Int32
        Dim sProgress As String
    End Structure

    ''' <summary>
    ''' Returns True when the shell move succeeded, and also for an empty path, because Rel starts
    ''' as True and nothing is attempted.
    ''' </summary>
    Function DeleteFilesToRecycleBin(ByVal fullpath As String) As Boolean
        ' verschiebt dateien in den papierkorb

        Dim Returnwert As Int32
        Dim OpStruct As SHFILEOPSTRUCT
        Dim Rel As Boolean = True

        If fullpath <> String.Empty Then
            Try
                '
                OpStruct = New SHFILEOPSTRUCT
                ' FOF_ALLOWUNDO sends the file to the recycle bin instead of removing it for good.
                OpStruct.wFunc = FO_DELETE
                ' SHFileOperation reads pFrom as a list of paths, each ended by a null and the
                ' whole list by a second null, so two nulls are appended.
                OpStruct.pFrom = fullpath & vbNullChar & vbNullChar
                OpStruct.pTo = vbNullChar & vbNullChar
                OpStruct.fFlags = FOF_ALLOWUNDO
                Returnwert = SHFileOperation(OpStruct)
                '
                ' Checken, ob das löschen erfolgreich war
                Rel = Not (OpStruct.fAborted) And (Returnwert = 0)
                '
            Catch ex As Exception
                Rel = False
            End Try
        End If

        Return Rel
    End Function

#End Region

#Region "Exif"

    ''' <summary>
    ''' Only raw files with the extensions .crw, .cr2, .pef or .nef are queued, and only while the
    ''' ExifUpdate setting is on.
    ''' </summary>
    Private Sub ExifUpdate(ByVal filename As String)
        '
        ' in liste aufnehmen
        '
        If My.Settings.ExifUpdate = True Then
            ' This static variable keeps the last name seen between calls, so the same file
            ' reported twice in a row is examined only once.
            Static fcheck As String = String.Empty
            If filename <> fcheck Then
                fcheck = filename



                ' add exif update
                If IO.Path.GetExtension(filename).ToLower = ".crw" Or
                    IO.Path.GetExtension(filename).ToLower = ".cr2" Or
                    IO.Path.GetExtension(filename).ToLower = ".pef" Or
                    IO.Path.GetExtension(filename).ToLower = ".nef" Then

                    ' A name that is already queued is not added again, so each file gets at most
                    ' one pending exiftool run.
                    Dim doppelt As Boolean = False
                    For Each exifname As String In ExifList
                        If exifname = filename Then
                            doppelt = True
                        End If
                    Next
                    If doppelt = False Then
                        'string nicht vorhanden, hinzuzufügen
                        ExifList.Add(filename)
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Wraps a value in quotes using Windows command-line escaping, so the quoted text comes
    ''' through as a single argument.
    ''' </summary>
    Private Shared Function QuoteArgument(ByVal value As String) As String
        ' Anführungszeichen und Backslashes für die Kommandozeile maskieren
        If value Is Nothing Then value = String.Empty
        ' Backslashes directly before a quote are doubled and the quote is escaped: a"b becomes
        ' a\"b, and x\"y becomes x\\\"y.
        Dim escaped As String = Regex.Replace(value, "(\\*)""", "$1$1\""")
        ' Trailing backslashes are doubled so they cannot escape the closing quote: C:\dir\
        ' becomes C:\dir\\ before quoting.
        escaped = Regex.Replace(escaped, "(\\+)$", "$1$1")
        Return Chr(34) & escaped & Chr(34)
    End Function

    ''' <summary>
    ''' Handles only ExifList(0); the Exited handler removes that entry and calls back here for the
    ''' next file.
    ''' </summary>
    Private Sub ExifTool()
        '
        ' exif bearbeiten
        '
        If My.Settings.ExifUpdate = True Then

            Dim exiftoolparameter As String
            exiftoolparameter = String.Empty
            If ExifList.Count > 0 Then

                Dim brennweite As Double
                Dim strbrennweite As String
                Dim strbrennweite35mm As String
                Dim strBreitengrad As String
                Dim strNS As String
                Dim strLaengegrad As String
                Dim strEW As String
                Dim strkamera2 As String
                Dim strdrehung As String
                Dim strCom As String = String.Empty
                ' en-US formatting forces a dot as the decimal separator in the numbers passed to
                ' exiftool, whatever the system culture.
                Dim cv As New System.Globalization.CultureInfo("en-US")

                ' Kommentare
                Try
                    ' The comment in the log's first row is used by default, but a non-empty EXIF
                    ' title replaces it.
                    If FormLog.DgvLog.Rows(0).Cells("Com").Value.ToString <> String.Empty Then
                        strCom = QuoteArgument(FormLog.DgvLog.Rows(0).Cells("Com").Value.ToString)
                    End If
                Catch ex As Exception

                End Try
                If Mainform.TbExifTitel.Text <> String.Empty Then
                    strCom = QuoteArgument(Mainform.TbExifTitel.Text)
                End If

                ' kamera 2 brennweite coordinaten anders
                strkamera2 = String.Empty
                ' For every tag other than Kamera2Tag, the coordinates come from the status strip;
                ' for that tag they come from the log's Pos cell. In both cases the degree sign is
                ' written as "deg".
                If Me.Tag <> Kamera2Tag Then
                    strkamera2 = Chr(34) & TssRektaszension.Text & " " & Replace(TssDeklination.Text, "°", "deg") & Chr(34)
                Else
                    Try
                        strkamera2 = QuoteArgument(Replace(FormLog.DgvLog.Rows(0).Cells("Pos").Value, "°", "deg"))
                    Catch ex As Exception
                    End Try
                End If

                ' Brennweite
                brennweite = NBrennweite.Value
                If Me.BBarlow.Checked = True Then
                    brennweite *= My.Settings.Barlow
                End If
                strbrennweite = String.Format(cv, "{0:F1}", brennweite)
                strbrennweite35mm = String.Empty
                If Me.PbWebcam.Image Is Nothing = False Then
                    ' Focal length is divided by image width and by NPixel, then scaled by 32000:
                    ' 1000 / 1000 / 6 * 32000 gives 5333.3. The Barlow factor applies here too.
                    brennweite = (NBrennweite.Value / Me.PbWebcam.Image.Width / NPixel.Value) * 32000
                    If Me.BBarlow.Checked = True Then
                        brennweite *= My.Settings.Barlow
                    End If
                    strbrennweite35mm = String.Format(cv, "{0:F1}", brennweite)
                End If

                ' Deklination
                strBreitengrad = String.Format(cv, "{0:F6}", Math.Abs(Mainform.DeklinationGrad))
                strNS = "N"
                If Mainform.DeklinationGrad < 0 Then
                    strNS = "S"
                End If
                ' Rektaszension
                Dim tmpLongitude As Double
                ' Right ascension, minus Ra2000Delta, is multiplied by 15 and shifted by 180 to
                ' give a longitude. For example 2 gives 30 - 180 = -150, written as 150.000000
                ' with W.
                tmpLongitude = (Mainform.Rektaszension - Mainform.Ra2000Delta) * 15 - 180
                ' Values below -180 wrap by 360; exactly -180 stays and is written as 180 W.
                If tmpLongitude < -180 Then
                    tmpLongitude += 360
                End If
                strLaengegrad = String.Format(cv, "{0:F6}", Math.Abs(tmpLongitude))
                strEW = "E"
                If tmpLongitude < 0 Then
                    strEW = "W"
                End If

                ' drehung horizontal aufrecht
                strdrehung = "Horizontal"
                If Mainform.CB_EW.Checked = False Then
                    strdrehung = "Horizontal"
                    If Mainform.CBDrehung.Checked = True And Mainform.CB_Aufrecht.Checked = True Then strdrehung = "Rotate 90"
                    If Mainform.CBDrehung.Checked = False And Mainform.CB_Aufrecht.Checked = False Then strdrehung = "Rotate 180"
                    If Mainform.CBDrehung.Checked = True And Mainform.CB_Aufrecht.Checked = False Then strdrehung = "Rotate 270"
                Else 'East West
                    strdrehung = "Rotate 180"
                    If Mainform.CBDrehung.Checked = True And Mainform.CB_Aufrecht.Checked = True Then strdrehung = "Rotate 270"
                    If Mainform.CBDrehung.Checked = False And Mainform.CB_Aufrecht.Checked = False Then strdrehung = "Horizontal"
                    If Mainform.CBDrehung.Checked = True And Mainform.CB_Aufrecht.Checked = False Then strdrehung = "Rotate 90"
                End If
                strdrehung = Chr(34) & strdrehung & Chr(34)


                ' Each tag is added only when its value is not empty, and each one ends with a
                ' space so the next can follow.
                If strCom <> String.Empty Then
                    exiftoolparameter &= "-ImageDescription=" & strCom & " "
                End If
                If strkamera2 <> String.Empty Then
                    exiftoolparameter &= "-UserComment=" & strkamera2 & " "
                End If
                If strbrennweite <> String.Empty Then
                    exiftoolparameter &= "-FocalLength=" & strbrennweite & " "
                End If
                If strbrennweite35mm <> String.Empty Then
                    exiftoolparameter &= "-FocalLengthIn35mmFormat=" & strbrennweite35mm & " "
                End If
                If strBreitengrad <> String.Empty Then
                    exiftoolparameter &= "-GPSLatitude=" & strBreitengrad & " "
                End If
                If strNS <> String.Empty Then
                    exiftoolparameter &= "-GPSLatitudeRef=" & strNS & " "
                End If
                If strLaengegrad <> String.Empty Then
                    exiftoolparameter &= "-GPSLongitude=" & strLaengegrad & " "
                End If
                If strEW <> String.Empty Then
                    exiftoolparameter &= "-GPSLongitudeRef=" & strEW & " "
                End If

                ' exiftool.exe
                exiftoolparameter = exiftoolparameter & " -overwrite_original " & Chr(34) & ExifList.Item(0) & Chr(34)

                ' exiftool.exe is expected in the program directory and runs with the temp folder
                ' as its working directory.
                PrExiftoolWrite.StartInfo.FileName = Mainform.FokuspokusDirectory & "\exiftool.exe"
                PrExiftoolWrite.StartInfo.Arguments = exiftoolparameter
                PrExiftoolWrite.StartInfo.WorkingDirectory = Mainform.FokuspokusTemp
                Try
                    PrExiftoolWrite.Start()
                    ' File events are paused while exiftool rewrites the file, so its own changes
                    ' do not trigger the watcher; the Exited handler turns events back on.
                    FileSystemWatcher.EnableRaisingEvents = False
                Catch ex As Exception
                    MessageBox.Show(ex.Message & vbNewLine & vbNewLine & ex.Message, My.Application.Info.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
                End Try



            End If
        End If

    End Sub

    ''' <summary>
    ''' Handling continues after each run: events resume, the finished head entry is removed, and
    ''' ExifTool starts the next queued file or stops when none are left.
    ''' </summary>
    Private Sub PrExiftoolWrite_Exited(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles PrExiftoolWrite.Exited

        FileSystemWatcher.EnableRaisingEvents = True
        ExifList.RemoveAt(0)
        ExifTool()

    End Sub


#End Region

#Region "Target verschieben in Drift korrektur"

    ''' <summary>
    ''' Assumes an image is shown, because the clamping limits come from its size.
    ''' </summary>
    Private Sub TimerDrift_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerDrift.Tick

        Dim MaxPixelX, MaxPixelY As Integer

        Dim degDelta As Double

        MaxPixelX = PbWebcam.Image.Width - 1
        MaxPixelY = PbWebcam.Image.Height - 1

        ' The drift rate is converted to pixels with ArcSec2Pixel, and its sign is flipped when
        ' CB_Aufrecht is not checked.
        If Mainform.CB_Aufrecht.Checked = True Then
            degDelta = ArcSec2Pixel(Mainform.NDriftRa.Value)
        Else
            degDelta = ArcSec2Pixel(-Mainform.NDriftRa.Value)
        End If

        ' The rate is treated as per minute and scaled by the tick length: at 1000 ms and 6 px per
        ' minute the target moves 0.1 px per tick. It moves along Y when CBDrehung is checked, and
        ' along X otherwise.
        If Mainform.CBDrehung.Checked = True Then
            TargetY = Max(0.0, TargetY - degDelta * (TimerDrift.Interval / 60000.0))
        Else
            TargetX = Max(0.0, TargetX - degDelta * (TimerDrift.Interval / 60000.0))
        End If
        ' Together with the Max(0.0, ...) above, this keeps the target inside the image, from 0 to
        ' width or height minus 1.
        TargetX = Min(TargetX, MaxPixelX)
        TargetY = Min(TargetY, MaxPixelY)
        TssZielAusgeben()

    End Sub

    Private Sub TssZielAusgeben()

        ' Int cuts off the fraction, and the coordinates are never negative, so 12.7 is shown as
        ' 12.
        TssZiel.Text = Mainform.ClLang.Text("Ziel") & " X=" & Int(TargetX).ToString & " Y=" & Int(TargetY).ToString

    End Sub

#End Region


    Private Sub ToolStripSeparator_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) _
    Handles ToolStripSeparator4.Paint, ToolStripSeparator7.Paint, ToolStripSeparator5.Paint
        Mainform.ToolStripSeparator_Paint(sender, e)
    End Sub

    Private Sub NDeklination_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles NDeklination.ValueChanged
        ' The declination is copied to the main form, where ExifTool reads it for the GPS
        ' latitude.
        Mainform.DeklinationGrad = NDeklination.Value
    End Sub

#Region " Delegate für die CallBack Funktion und die Struktur VIDEOHDR der WebCam Bilderfassung"


    ''' <summary>
    ''' Buffer header passed to the capture callback; every field is a 32-bit Integer, including the
    ''' data pointer.
    ''' </summary>
    Structure VIDEOHDR
        Public lpData As Integer
        Public dwBufferLength As Integer
        Public dwBytesUsed As Integer
        Public dwTimeCaptured As Integer
        Public dwUser As Integer
        Public dwFlags As Integer
        ''' <summary>
        ''' VBFixedArray(3) declares bounds 0 to 3, which is four reserved entries.
        ''' </summary>
        <VBFixedArray(3)> Public dwReserved() As Integer
    End Structure

    ''' <summary>
    ''' The header is passed ByRef, so the callback receives a reference to the caller's header
    ''' rather than a copy.
    ''' </summary>
    Public Delegate Function CallBackDelegate(ByVal hwnd As IntPtr, ByRef lpVHdr As FormWebcam.VIDEOHDR) As IntPtr
    Public Delegate Sub myDelegate()

#End Region

End Class
