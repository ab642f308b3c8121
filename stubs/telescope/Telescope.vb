''' <summary>
''' Stand-in for the LX200-style mount with its electric focuser, which the program drives over
''' its serial port (SerialPortMont). It opens the path it is given, one end of a pseudo-terminal
''' pair whose other end the program opens as COM1, and reads the commands that the program
''' writes. Each command starts with "#" and several have no closing "#", so the stream is split
''' on "#". The mount keeps its state, prints one line per command with the state after it, and
''' answers #:GR#, #:GD# and #:VS# from that state.
''' Start: mono telescope.exe telescope.pty
''' </summary>
Module Telescope
    ' Commands that the program sends without a closing "#": the next "#" ends them, or the end
    ' of the write that carried them.
    Private ReadOnly Unterminated As String() = {">I", "<I", ">G", "<G", "1:Ss0", "2:Ss1", ">X", "<X",
                                                 "-1P", "-2P", "1P", "0P", "S", "hP", ">R", "<R"}
    Private Port As FileStream
    Private LastTime As Date = Date.Now

    ' Focuser: the position is the signed run time in ms, out (#:F-#) counts up, in (#:F+#) down,
    ' as the program counts it.
    Private FocusPosition As Double
    Private FocusDirection As Integer

    ' Mount: RA in seconds of time, Dec in arc-seconds; the axes move in the directions held in Moving.
    Private Ra As Double = 12 * 3600
    Private Dec As Double = 45 * 3600
    Private Moving As String = ""
    Private Guide133 As Boolean
    Private SpeedCommand As String = "RG"

    Private Tracking As String = "sidereal"
    Private Intelly As Boolean
    Private ViewWest As Boolean
    Private ReadOnly Speeds As New Dictionary(Of String, String)
    Private PecOn As Boolean
    Private Training As Boolean
    Private PecSaved As Boolean
    Private WormSeconds As Double
    Private Parked As Boolean
    Private Shutter As Boolean
    Private Fan As Boolean

    Sub Main(ByVal args As String())
        Port = New FileStream(args(0), FileMode.Open, FileAccess.ReadWrite, FileShare.ReadWrite, 1)
        Dim Buffer(255) As Byte
        Dim Pending As String = ""
        Console.WriteLine("telescope: listening on " & args(0))
        Do
            Dim Count = Port.Read(Buffer, 0, Buffer.Length)
            If Count = 0 Then Exit Do
            Dim Pieces = (Pending & Encoding.GetEncoding(28591).GetString(Buffer, 0, Count)).Split("#"c)
            Pending = Pieces(Pieces.Length - 1)
            If Array.IndexOf(Unterminated, Pending) >= 0 Then Pending = ""
            For i = 0 To Pieces.Length - 1
                If Pieces(i) <> "" And (i < Pieces.Length - 1 Or Pending = "") Then Command(Pieces(i))
            Next
        Loop
    End Sub

    ''' <summary>Sky motion at the current guide speed, as a multiple of the sidereal 15"/s: the
    ''' speed less the tracking, x1.33 0.333, x2 1, x8 7, x16 15.</summary>
    Private Function Rate() As Double
        Select Case SpeedCommand
            Case "RG"
                Return If(Guide133, 0.333, 1)
            Case "RM"
                Return 7
            Case Else
                Return 15
        End Select
    End Function

    ''' <summary>Brings the running moves, the focuser and the worm up to now.</summary>
    Private Sub Advance()
        Dim Seconds = (Date.Now - LastTime).TotalSeconds
        LastTime = Date.Now
        FocusPosition += FocusDirection * Seconds * 1000
        For Each Direction In Moving
            Move(Direction, Seconds)
        Next
        If Tracking <> "off" And Not Parked Then WormSeconds += Seconds
    End Sub

    Private Sub Move(ByVal Direction As Char, ByVal Seconds As Double)
        Select Case Direction
            Case "n"c : Dec += Rate() * 15 * Seconds
            Case "s"c : Dec -= Rate() * 15 * Seconds
            Case "e"c : Ra += Rate() * Seconds
            Case "w"c : Ra -= Rate() * Seconds
        End Select
        Dec = Math.Max(-90 * 3600, Math.Min(90 * 3600, Dec))
        Ra = (Ra + 86400) Mod 86400
    End Sub

    Private Sub Command(ByVal c As String)
        Advance()
        Select Case True
            Case c = ":F+" : FocusDirection = -1
            Case c = ":F-" : FocusDirection = 1
            Case c = ":FQ" : FocusDirection = 0
            Case c = ":Q" : Moving = ""
            Case c Like ":Q[nsew]" : Moving = Moving.Replace(c(2), "")
            Case c Like ":M[nsew]" : If Not Moving.Contains(c(2)) Then Moving &= c(2)
            Case c Like ":Mg[nsew]#*" : Move(c(3), Val(c.Substring(4)) / 1000)
            Case c = ">G", c = "<G" : Guide133 = (c = ">G")
            Case c = ":RG", c = ":RM", c = ":RS", c = ":RC" : SpeedCommand = c.Substring(1)
            Case c = "0T", c = ":TQ" : Tracking = "sidereal"
            Case c = "1T", c = ":ST60.0" : Tracking = "solar"
            Case c = "2T", c = ":TL" : Tracking = "lunar"
            Case c = "-1T" : Tracking = "off"
            Case c = ">I", c = "<I" : Intelly = (c = ">I")
            Case c = ">X", c = "<X" : ViewWest = (c = ">X")
            Case c Like "#:Ss#" : Speeds(c.Substring(0, 1)) = c.Substring(4)
            Case c = "1P", c = "0P" : PecOn = (c = "1P")
            Case c = "-1P" : Training = True : PecSaved = False
            Case c = "-2P" : Training = True
            Case c = "-0P" : Training = False
            Case c = ":XYR" : PecSaved = True
            Case c = "S", c = "hP" : Parked = True : Moving = ""
            Case c = ">R", c = "<R" : Shutter = (c = ">R")
            Case c = ":f+", c = ":f-" : Fan = (c = ":f+")
            Case c = ":GR" : Reply(RaText() & "#")
            Case c = ":GD" : Reply(DecText(Chr(&HDF)) & "#")
            Case c = ":VS" : Reply(StatusBytes())
            Case Else : Console.WriteLine(("#" & c).PadRight(10) & " unknown")
                Return
        End Select
        Console.WriteLine(("#" & c).PadRight(10) & " " & State())
    End Sub

    ''' <summary>Low precision RA, HH:MM.T</summary>
    Private Function RaText() As String
        Dim Tenths = Int(Ra / 6)
        Return String.Format("{0:00}:{1:00}.{2}", Tenths \ 600, (Tenths \ 10) Mod 60, Tenths Mod 10)
    End Function

    ''' <summary>Low precision Dec, sDD, the given degree mark, MM</summary>
    Private Function DecText(ByVal Degree As String) As String
        Dim Minutes = Int(Math.Abs(Dec) / 60)
        Return If(Dec < 0, "-", "+") & (Minutes \ 60).ToString("00") & Degree & (Minutes Mod 60).ToString("00")
    End Function

    ''' <summary>The 8 bytes of the PEC status: byte 5 the status bits (0 paddle PEC, 1 PEC on,
    ''' 2 training), bytes 6 and 7 the worm position in seconds of its 480 s turn, as 4 * byte 6 + byte 7.</summary>
    Private Function StatusBytes() As String
        Dim Worm = CInt(Int(WormSeconds)) Mod 480
        Return New String(Chr(0), 5) & Chr(If(PecOn, 2, 0) Or If(Training, 4, 0)) & Chr(Worm \ 4) & Chr(Worm Mod 4)
    End Function

    Private Sub Reply(ByVal Text As String)
        Dim Bytes = Encoding.GetEncoding(28591).GetBytes(Text)
        Port.Write(Bytes, 0, Bytes.Length)
        Port.Flush()
    End Sub

    Private Function State() As String
        Dim Seconds = Ra Mod 60
        Return String.Format("focus {0:0} {1} | RA {2}:{3:00.0} Dec {4}:{5:00.0} {6} speed {7} {8} ({9}) | " &
                             "tracking {10} intelly {11} view {12} Ss {13} | PEC {14} training {15} table {16} worm {17:0} | " &
                             "parked {18} shutter {19} fan {20}",
                             FocusPosition, If(FocusDirection > 0, "out", If(FocusDirection < 0, "in", "stop")),
                             RaText().Substring(0, 5), Seconds, DecText(":"), Math.Abs(Dec) Mod 60,
                             If(Moving = "", "still", "moving " & Moving), If(Guide133, ">G", "<G"), SpeedCommand, Rate(),
                             Tracking, OnOff(Intelly), If(ViewWest, "west", "east"),
                             String.Join(",", Speeds.Select(Function(s) s.Key & "=" & s.Value)),
                             OnOff(PecOn), OnOff(Training), If(PecSaved, "saved", "-"), WormSeconds Mod 480,
                             OnOff(Parked), OnOff(Shutter), OnOff(Fan))
    End Function

    Private Function OnOff(ByVal Value As Boolean) As String
        Return If(Value, "on", "off")
    End Function
End Module
