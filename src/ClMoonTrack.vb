''' <summary>
''' Produces periodic correction moves for following the moon. Until a move is returned, the time
''' since Start or Reset keeps growing, so small rates build up until they exceed MinDist.
''' </summary>
Public Class ClMoonTrack
    ''' <summary>
    ''' Compared with the sum of the absolute Dec and RA moves in arcseconds, not with each axis
    ''' alone.
    ''' </summary>
    Private Const MinDist As Integer = 5                                    'ab dieser Distanz wird nachgeführt
    Private Const MoonSpeedCorr As Double = 1.0366009971575665
    Dim MondknotenbezDat As Date = New Date(2004, 1, 2)
    Dim MondknotenbezRek As Double = 2.5
    Dim Starttime As Date                                                   'Wann das letzte Mal das Steuersignal an den Motor gesandt wurde
    Dim MoonTrackActive As Boolean                                          'True damit die Nachführung den Motor steuert
    Dim dRa As Double                                                       'Speicherung für Rektaszension
    Dim dDec As Double                                                      'Speicherung für Declination
    Public Structure MoonMove
        Public DecArcSec As Double
        Public DecDir As String
        Public RaArcSec As Double
        Public RaDir As String
    End Structure

    Sub Start()
        Starttime = Date.Now
        MoonTrackActive = True
    End Sub

    Sub Stopp()
        MoonTrackActive = False
    End Sub

    Sub Reset()
        Starttime = Date.Now
    End Sub

    ''' <summary>
    ''' RektaszensionH is in hours. When there is nothing to move, the result is "n"/"e" with zero
    ''' arcseconds.
    ''' </summary>
    Function Calc(ByVal RektaszensionH) As MoonMove
        Dim m As MoonMove : m.DecDir = "n" : m.RaDir = "e" : m.DecArcSec = 0 : m.RaArcSec = 0
        Dim md, mr As Double : md = 0 : mr = 0
        If MoonTrackActive Then
            Dim time As TimeSpan : time = Nothing
            time = Date.Now - Starttime
            Dim ms As Double = time.TotalMilliseconds                               'Anzahl der Milisekunden seit letztem Befehl
            ' Nothing is computed in the first 5 seconds after Start, Reset or the last move.
            If ms > 5000 Then
                If EpRead(Date.UtcNow) Then
                    ' The rates are divided by 3600 and multiplied by seconds, e.g. dDec = 720
                    ' over 10000 ms gives md = 2.
                    md = ((dDec / 60) / 60) * ms / 1000
                    mr = (dRa / 60) / 60 * ms / 1000
                Else
                    ' With no usable right ascension, the approximation is skipped and no move
                    ' results.
                    If Math.Abs(RektaszensionH) > 0.01 Then
                        Dim TimebetweenDat As TimeSpan = Date.Now - MondknotenbezDat
                        ' The reference value starts at 2.5 h and gains 0.062397 h per day,
                        ' wrapped into 0..24. After 100 days it is 8.7397 h.
                        Dim MondknotenbezRekNow As Double : MondknotenbezRekNow = (TimebetweenDat.TotalDays * 0.062397 + MondknotenbezRek) Mod 24
                        ' Converts hours to radians: 12 h equals pi.
                        Dim phi = (RektaszensionH - MondknotenbezRekNow) * Math.PI / 12
                        ' The approximation only yields a Dec rate, so RA stays zero.
                        md = (Math.Cos(phi) * 0.0492) * ms / 1000 + Math.Cos(RektaszensionH * Math.PI / 12) * 0.2184 * ms / 1000
                        mr = 0
                    Else
                        md = 0 : mr = 0
                    End If
                End If
                If Math.Abs(md) + Math.Abs(mr) > MinDist Then                                   'Wenn die Zeit oder die DistanzZeit vom letzen Fahren größer geworden ist als die Mindestdistanz
                    ' Starttime is only renewed when a move is actually issued.
                    Starttime = Date.Now                                                        'Startzeit auf Jetzt setzen um 5s (oder wie auch immer eingestellt) später wieder Fahren zu können
                    If Mainform.CB_EW.Checked = True Then                                       'Die Polausrichtung ist "von Norden gesehen"
                        If md >= 0 Then
                            m.DecDir = "s"
                        Else
                            m.DecDir = "n"
                        End If
                    Else
                        If md >= 0 Then
                            m.DecDir = "n"                                                      'in positive DecTicks Signale dann Norden
                        Else
                            m.DecDir = "s"
                        End If
                    End If
                    ' If both CB_EW and CB_Aufrecht are checked, the Dec direction ends up as the
                    ' plain mapping.
                    If Mainform.CB_Aufrecht.Checked = True Then
                        If m.DecDir = "s" Then
                            m.DecDir = "n"
                        ElseIf m.DecDir = "n" Then
                            m.DecDir = "s"
                        End If
                    End If
                    If Mainform.CB_Aufrecht.Checked = True Then
                        If mr >= 0 Then
                            m.RaDir = "w"
                        Else
                            m.RaDir = "e"
                        End If
                    Else
                        If mr >= 0 Then                                                         'Das Ostsignal ist die Vergrößerung der RA-Zählung
                            m.RaDir = "e"
                        Else
                            m.RaDir = "w"                                                       'Westsignal ist die Verringerung der RA-Zählung
                        End If
                    End If
                    ' Applied after the CB_Aufrecht choice, so the two options cancel each other
                    ' when both are set.
                    If Mainform.CB_EW.Checked = True Then                                       'Der Polblick ist "von Norden gesehen"
                        If m.RaDir = "e" Then
                            m.RaDir = "w"
                        ElseIf m.RaDir = "w" Then
                            m.RaDir = "e"
                        End If
                    End If
                    ' Copies are taken first because the next block overwrites RaDir before the
                    ' Dec direction is derived from it.
                    Dim tmp As String, tmp1 As String
                    tmp = m.DecDir : tmp1 = m.RaDir
                    ' With CBDrehung, the Dec amount drives the RA axis and the RA amount drives
                    ' the Dec axis, each direction turned by Drehung90.
                    If Mainform.CBDrehung.Checked = False Then
                        m.DecArcSec = md
                    Else
                        m.RaDir = Drehung90(tmp)
                        m.RaArcSec = md
                    End If
                    If Mainform.CBDrehung.Checked = False Then
                        m.RaArcSec = mr
                    Else
                        m.DecArcSec = mr
                        m.DecDir = Drehung90(tmp1)
                    End If
                End If
            End If
        End If
        Return m
    End Function

    ''' <summary>
    ''' Returns the input unchanged unless CBDrehung is checked. Both branches map e to s, n to e, w
    ''' to n and s to w. Other strings pass through.
    ''' </summary>
    Private Function Drehung90(ByVal direction As String) As String
        Drehung90 = direction
        If Mainform.CBDrehung.Checked Then
            If Not Mainform.CB_EW.Checked Then
                Select Case direction
                    Case "e" : Drehung90 = "s"
                    Case "n" : Drehung90 = "e"
                    Case "w" : Drehung90 = "n"
                    Case "s"
                        Drehung90 = "w"
                End Select
            Else
                Select Case direction
                    Case "w" : Drehung90 = "n"
                    Case "s" : Drehung90 = "w"
                    Case "e" : Drehung90 = "s"
                    Case "n"
                        Drehung90 = "e"
                End Select
            End If
        End If
    End Function

    ''' <summary>
    ''' Reads EpM&lt;year&gt;.txt from the current directory. Returns True only when the line for
    ''' the day matches the day of month. Any exception leaves the result False.
    ''' </summary>
    Private Function EpRead(ByVal ReadDate As Date) As Boolean                          'Parst die genaue Tagesposition des Mondes aus einer Ephemeridendatei
        EpRead = False
        ' Interpolation is measured from 17:00 of the same date, so earlier times give a negative
        ' offset.
        Dim DateEp As Date = New Date(ReadDate.Year, ReadDate.Month, ReadDate.Day, 17, 0, 0)
        Dim filename As String : filename = System.Environment.CurrentDirectory & "\" & "EpM" & ReadDate.Year.ToString & ".txt"
        Try
            Dim myReader As New System.IO.StreamReader(filename)                        'Die Datei wird in ihrer gesamtheit ohne Kontrolle gelesen
            ' After the loop, lastline holds this line and cline holds the next one, the following
            ' day used for interpolation.
            Dim required As Integer = ReadDate.DayOfYear + 3                            'die Einträge sind immer 3 Zeilen über dem jeweiligen Datum, demnach ist dies die Zeile die Ausgewertet werden muss
            Dim cline As String : cline = String.Empty
            Dim lastline As String : lastline = String.Empty                            'Um den Monatsanfang abzufangen muss auch die vorherige Zeile betrachtet werden können.
            Dim clinenumber As Integer
            Dim dec2 As Double : Dim ra2 As Double
            While Not myReader.EndOfStream                                              'Wiederhole solange der Stream noch Zeilen hat
                clinenumber += 1
                lastline = myReader.ReadLine                                            'Last hat die Zeile davor
                If clinenumber = required Then                                          'wenn die erforderliche Zeile die nächste ist
                    Try
                        cline = myReader.ReadLine                                       'muss current, die aktuelle die nächste sein
                        ' Fixed columns, 1-based as Mid requires: four characters from column 74
                        ' plus a tenth digit at column 79.
                        ra2 = Double.Parse(Mid(cline, 74, 4)) + (Double.Parse(Mid(cline, 79, 1)) / 10)
                        ' The tenth takes the sign of the whole part, so "-12" and "3" give -12.3.
                        dec2 = Double.Parse(Mid(cline, 80, 5)) + (If(Mid(cline, 80, 5).Contains("-"), -1, 1) * Double.Parse(Mid(cline, 86, 1)) / 10)

                        Exit While
                    Catch ex As Exception
                        ' On a parse failure ra2 stays 0, which skips the interpolation below.
                        Exit While
                    End Try
                End If
            End While
            myReader.Close()
            ' If the day column does not match, for example when the file is shorter than
            ' expected, EpRead stays False and Calc falls back to the approximation.
            If Integer.Parse(Mid(lastline, 5, 2)) = ReadDate.Day Then
                dRa = Double.Parse(Mid(lastline, 74, 4)) + (Double.Parse(Mid(lastline, 79, 1)) / 10)
                dDec = Double.Parse(Mid(lastline, 80, 5)) + (If(Mid(lastline, 80, 5).Contains("-"), -1, 1) * Double.Parse(Mid(lastline, 86, 1)) / 10)
                EpRead = True
                If dRa > 0 And ra2 > 0 Then
                    Dim dRaTag As Double : dRaTag = ra2 - dRa
                    Dim dDecTag As Double : dDecTag = dec2 - dDec
                    Dim datediff As TimeSpan : datediff = ReadDate - DateEp
                    ' Adds the fraction of the daily change, e.g. 6 hours after 17:00 adds a
                    ' quarter of dRaTag. The constant offset applies to RA only.
                    dRa = dRa + dRaTag * datediff.TotalMinutes / 24 / 60 - 1976.453846508594
                    dDec = dDec + dDecTag * datediff.TotalMinutes / 24 / 60
                    dRa *= MoonSpeedCorr
                    dDec *= MoonSpeedCorr
                End If
            End If
        Catch ex As Exception
            'throws no exception if an error occurs
        End Try
    End Function
End Class
