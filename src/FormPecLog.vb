''' <summary>
''' Records tracking drift on a timer. Each tick reads the PEC position from Mainform.PecStatus and
''' the RA/Dec offsets from FormWebcam, and shows them. Once a file name has been chosen, each tick
''' also appends one line to each of two parallel arrays. SavePec writes the first array as a
''' comma-separated file under the chosen name and the second as a quoted .log file beside it, then
''' resets the shared counter PecLineI. Loading the form stops the main declination timer and starts
''' logging, and closing it saves the data and restarts that timer.
''' </summary>
Public Class FormPecLog
    Private Mask3d As String = "##0.000"
    Private Mask2d As String = "##0.00"
    Dim PecLine() As String
    Dim PecLineK3() As String
    ''' <summary>
    ''' Number of lines held in both arrays and the index of the next one; zero also makes the next
    ''' tick restart Starttime.
    ''' </summary>
    Dim PecLineI As Integer
    Dim Starttime As DateTime
    Dim PecFilename As String

    Private Sub BPecStart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BPecStart.Click

        ' Pending lines are saved to the previous file before the name changes, otherwise they
        ' would be written under the new name.
        If PecLineI > 0 Then SavePec()

        SaveFileDialog.InitialDirectory = My.Settings.VRecFolder
        SaveFileDialog.FileName = "Drift" & DateTime.Now.ToString("yyyy-MM-dd_HHmm") & "_Dec" & Mainform.DeklinationGrad.ToString(Mask2d)

        If SaveFileDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
            My.Settings.Initialdirectory = System.IO.Path.GetDirectoryName(SaveFileDialog.FileName)
            PecFilename = SaveFileDialog.FileName
        Else
            ' On cancel the name is cleared, so ticks keep updating the display but record
            ' nothing.
            PecFilename = String.Empty
        End If

        ' Restarting at zero resets Starttime on the next tick and refills both arrays from index
        ' 0.
        PecLineI = 0
    End Sub

    Private Sub TimerPecLog_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerPecLog.Tick
        Dim Ps As StrPecStatus = Mainform.PecStatus()
        TbPecTime.Text = DateTime.Now.ToString("HH:mm:ss")
        ' Pos1 times 4 plus the low 7 bits of Pos2; for example, Pos1 = 10 and Pos2 = 130 give 40
        ' + 2 = 42.
        TbPecPos1.Text = ((Ps.Pos1 * 4) + (Ps.Pos2 And 127)).ToString
        TbPecRa.Text = FormWebcam.GetDistance().X.ToString(Mask3d)
        TbPecDec.Text = FormWebcam.GetDistance().Y.ToString(Mask3d)
        TbDeklination.Text = Mainform.DeklinationGrad.ToString(Mask2d)
        ' Elapsed seconds plus 0.2, rounded down, so 4.85 s shows 5 and 4.7 s shows 4.
        If PecLineI = 0 Then Starttime = DateTime.Now Else TbPecDauer.Text = Int((DateTime.Now - Starttime).TotalSeconds + 0.2).ToString

        If PecFilename <> String.Empty Then
            Try
                Dim ci3 As New System.Globalization.CultureInfo("en-US")

                ' ReDim Preserve grows each array by one slot per tick and keeps the earlier
                ' lines.
                ReDim Preserve PecLine(PecLineI)
                ' en-US gives decimal points, so commas stay free as field separators, for example
                ' 12:00:05,042.000,0.125,-0.300.
                PecLine(PecLineI) = TbPecTime.Text & "," & ((Ps.Pos1 * 4) + (Ps.Pos2 And 127)).ToString("000") & ".000," & String.Format(ci3, "{0:F3}", FormWebcam.GetDistance().X) & "," & String.Format(ci3, "{0:F3}", FormWebcam.GetDistance().Y)

                ReDim Preserve PecLineK3(PecLineI)
                Dim ci2 As New System.Globalization.CultureInfo("de-DE")
                ' de-DE gives decimal commas, so every field is quoted to keep the separators
                ' distinct, for example "0003","15,000","0,1","-0,3".
                PecLineK3(PecLineI) = Chr(34) & PecLineI.ToString("0000") & Chr(34) & ",""" & String.Format(ci2, "{0:F3}", (DateTime.Now - Starttime).TotalSeconds) & """,""" & String.Format(ci2, "{0:F1}", FormWebcam.GetDistance().X) & """,""" & String.Format(ci2, "{0:F1}", FormWebcam.GetDistance().Y) & Chr(34)

                PecLineI += 1
            Catch ex As Exception
                ' Stopping the timer keeps the error dialogs from reappearing on every tick.
                TimerPecLog.Stop()
                MessageBox.Show(Mainform.ClLang.Text("FehlerAufbereitungDaten"), Mainform.ClLang.Text("Fehler"), MessageBoxButtons.OK, MessageBoxIcon.Error)
                MessageBox.Show(ex.ToString)
            End Try
        End If
    End Sub

    Private Sub BPecClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BPecClose.Click
        Me.Close()
    End Sub

    Private Sub FormPecLog_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Mainform.TimerDeklination.Stop()
        Mainform.MWebcam.Checked = True
        FormWebcam.MWebcam.Checked = True
        ' The timer interval is in milliseconds, while the spin box is in seconds.
        TimerPecLog.Interval = NPecIntervall.Value * 1000
        TimerPecLog.Start()
    End Sub

    Private Sub FormPecLog_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        SavePec()
        TimerPecLog.Stop()
        Mainform.TimerDeklination.Start()
    End Sub

    Private Sub SavePec()
        ' Nothing is written when no lines are held or no file name is set.
        If PecLineI = 0 OrElse PecFilename = String.Empty Then Exit Sub
        Try
            Using writer As System.IO.StreamWriter = New System.IO.StreamWriter(PecFilename)
                writer.WriteLine("Time, PEC Table, RA Error, DEC Error")
                For i As Integer = 0 To PecLineI - 1
                    writer.WriteLine(PecLine(i))
                Next
            End Using
            ' Same folder and base name as the data file, with the extension replaced by .log.
            Dim File2k3 As String = System.IO.Path.GetDirectoryName(PecFilename) & "\" & System.IO.Path.GetFileNameWithoutExtension(PecFilename) & ".log"
            Using writer2k3 As System.IO.StreamWriter = New System.IO.StreamWriter(File2k3)
                writer2k3.WriteLine(Chr(34) & "Frame" & Chr(34) & "," & Chr(34) & "Time" & Chr(34) & "," & Chr(34) & "RA" & Chr(34) & "," & Chr(34) & "DEC" & Chr(34))
                For i As Integer = 0 To PecLineI - 1
                    writer2k3.WriteLine(PecLineK3(i))
                Next
            End Using

            ' The counter is cleared only after both files are written, so a failed write keeps
            ' the lines for a later save.
            PecLineI = 0
        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try
    End Sub

    Private Sub NPecIntervall_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NPecIntervall.ValueChanged
        ' Changes take effect while the timer runs, with the value again converted from seconds to
        ' milliseconds.
        TimerPecLog.Interval = NPecIntervall.Value * 1000
    End Sub

    Private Sub BSaveFilename_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

End Class
