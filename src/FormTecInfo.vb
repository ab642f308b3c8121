''' <summary>
''' Shows how the program's serial and parallel ports are assigned and what state they are in. On
''' load, AllNew fills two grids from the saved settings and from the live serial ports on Mainform,
''' and TimerPort then polls each parallel port address through Mainform.Inp, ticking one checkbox
''' per bit. The public AddLineComTeleskop and Change methods write serial traffic and line states
''' into the serial grid, indexing its rows by SerialZweck. Clicking a bit cell on an LPT row sets
''' or clears that bit through Mainform. Every update is skipped while the form is hidden.
''' </summary>
Public Class FormTecInfo

    ''' <summary>
    ''' The values 0, 1 and 2 are used directly as row indexes of DgvSeriell, so their order must
    ''' match the rows added in DgvSeriellFill.
    ''' </summary>
    Enum SerialZweck
        Dslr
        Webcam
        Teleskop
    End Enum

    Private Sub FormTecInfo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        AllNew()
        TimerPort.Start()
    End Sub

    ''' <summary>
    ''' Rebuilds both grids, so any bit or line state shown before is discarded until the next poll
    ''' or Change call.
    ''' </summary>
    Sub AllNew()
        TbComTeleskop.Text = Mainform.SerialPortMont.PortName
        CbComTeleskopOpen.Checked = Mainform.SerialPortMont.IsOpen
        DgvParallelFill()
        DgvSeriellFill()
    End Sub

    ''' <summary>
    ''' A setting appears in its row only if it starts with "com", compared case-insensitively.
    ''' Otherwise the port cell stays empty.
    ''' </summary>
    Private Sub DgvSeriellFill()
        Dim usbport As String = String.Empty
        Dim lzbport As String
        Dim montport As String = String.Empty
        lzbport = String.Empty
        If My.Settings.DslrPort.ToLower.StartsWith("com") Then
            usbport = My.Settings.DslrPort
        End If
        If My.Settings.PortMont.ToLower.StartsWith("com") Then
            montport = My.Settings.PortMont
        End If
        If My.Settings.PortLzb.ToLower.StartsWith("com") Then
            lzbport = My.Settings.PortLzb
        End If

        DgvSeriell.Rows.Clear()
        ' Rows are added in the order DSLR, Webcam, Teleskop, which is rows 0, 1 and 2, matching
        ' SerialZweck.
        DgvSeriell.Rows.Add(New Object() {"DSLR", usbport, False, False, String.Empty})
        DgvSeriell.Rows.Add(New Object() {"Webcam", lzbport, False, False, String.Empty})
        DgvSeriell.Rows.Add(New Object() {"Teleskop", montport, False, False, String.Empty})
        ' Belegung zuweisen 
        If montport = Mainform.SerialPortMont.PortName And My.Settings.PortMont = Mainform.SerialPortMont.PortName Then
            DgvSeriell.Rows(2).Cells("RTS").Value = Mainform.SerialPortMont.RtsEnable
            DgvSeriell.Rows(2).Cells("DTR").Value = Mainform.SerialPortMont.DtrEnable
        End If

        ' The mount port is tested before the DSLR port. If both settings name the same COM port,
        ' the row shows the mount port's RTS and DTR.
        If usbport = Mainform.SerialPortMont.PortName And My.Settings.PortMont = Mainform.SerialPortMont.PortName Then
            DgvSeriell.Rows(0).Cells("RTS").Value = Mainform.SerialPortMont.RtsEnable
            DgvSeriell.Rows(0).Cells("DTR").Value = Mainform.SerialPortMont.DtrEnable

        ElseIf usbport = Mainform.SerialPortDslr.PortName And My.Settings.DslrPort = Mainform.SerialPortDslr.PortName Then
            DgvSeriell.Rows(0).Cells("RTS").Value = Mainform.SerialPortDslr.RtsEnable
            DgvSeriell.Rows(0).Cells("DTR").Value = Mainform.SerialPortDslr.DtrEnable
        End If

        ' A port name must match both the live port and its own setting before its lines are
        ' copied. Otherwise the row keeps False.
        If lzbport = Mainform.SerialPortMont.PortName And My.Settings.PortMont = Mainform.SerialPortMont.PortName Then
            DgvSeriell.Rows(1).Cells("RTS").Value = Mainform.SerialPortMont.RtsEnable
            DgvSeriell.Rows(1).Cells("DTR").Value = Mainform.SerialPortMont.DtrEnable

        ElseIf lzbport = Mainform.SerialPortDslr.PortName And My.Settings.DslrPort = Mainform.SerialPortDslr.PortName Then
            DgvSeriell.Rows(1).Cells("RTS").Value = Mainform.SerialPortDslr.RtsEnable
            DgvSeriell.Rows(1).Cells("DTR").Value = Mainform.SerialPortDslr.DtrEnable

        ElseIf lzbport = Mainform.SerialPortLzb.PortName And My.Settings.PortLzb = Mainform.SerialPortLzb.PortName Then
            DgvSeriell.Rows(1).Cells("RTS").Value = Mainform.SerialPortLzb.RtsEnable
            DgvSeriell.Rows(1).Cells("DTR").Value = Mainform.SerialPortLzb.DtrEnable
        End If
    End Sub

    Private Sub DgvParallelFill()
        Dim value As String = String.Empty
        Dim helpstr As String
        ' The address is written in hex, for example 888 gives "378". A setting of "LPT1" then
        ' becomes "LPT1(378)", while a setting that already contains "378" is shown unchanged.
        helpstr = String.Format("{0:X}", My.Settings.DslrPortAdr)
        If My.Settings.DslrPort.Contains(helpstr) Then
            value = My.Settings.DslrPort
        Else
            value = My.Settings.DslrPort & "(" & String.Format("{0:X}", My.Settings.DslrPortAdr) & ")"
        End If
        ' COM settings get an empty cell, and PortCheck skips any row whose cell is empty.
        If My.Settings.DslrPort.ToLower.StartsWith("com") Then value = String.Empty
        DgvParallel.Rows.Clear()
        DgvParallel.Rows.Add(New Object() {"DSLR", value, False, False, False, False, False, False, False, False})

        helpstr = String.Format("{0:X}", My.Settings.PortAdrLzb)
        If My.Settings.PortLzb.Contains(helpstr) Then
            value = My.Settings.PortLzb
        Else
            value = My.Settings.PortLzb & "(" & String.Format("{0:X}", My.Settings.PortAdrLzb) & ")"
        End If
        If My.Settings.PortLzb.ToLower.StartsWith("com") Then value = String.Empty
        DgvParallel.Rows.Add(New Object() {"Webcam", value, False, False, False, False, False, False, False, False})

        helpstr = String.Format("{0:X}", My.Settings.PortAdrMont)
        If My.Settings.PortMont.Contains(helpstr) Then
            value = My.Settings.PortMont
        Else
            value = My.Settings.PortMont & "(" & String.Format("{0:X}", My.Settings.PortAdrMont) & ")"
        End If
        ' The telescope row uses a different test: it stays filled only when the setting contains
        ' "LPT", matched case-sensitively.
        If Not My.Settings.PortMont.Contains("LPT") Then value = String.Empty
        DgvParallel.Rows.Add(New Object() {"Teleskop", value, False, False, False, False, False, False, False, False})
    End Sub

    Private Sub CbComTeleskopOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CbComTeleskopOpen.Click
        ' Resets the box to the real port state, so a user's click never changes it.
        CbComTeleskopOpen.Checked = Mainform.SerialPortMont.IsOpen
    End Sub

    Public Sub AddLineComTeleskop(ByVal command As String, ByVal outbound As Boolean)
        ' Lines arriving while the form is hidden are dropped, not buffered.
        If Me.Visible = False Then Exit Sub

        Dim line As String
        Dim dt As New DateTime
        dt = DateTime.Now
        ' A line reads, for example, "14:03:07.42  " followed by the command.
        line = dt.ToString("HH:mm:ss.ff") & "  " & command


        With RtComTeleskop
            If outbound Then
                ' The colour is set before AppendText so that the appended text takes it. Outbound
                ' lines are white and inbound lines light green.
                .SelectionColor = Color.White
            Else
                .SelectionColor = Color.LightGreen
            End If

            .AppendText(line & Environment.NewLine)
            .ScrollToCaret()
        End With

        ' für den Anfang reicht diese Lösung
        DgvSeriell.Rows(2).Cells("Data").Value = command
        RtComTeleskop.Refresh()

    End Sub

    Public Sub ChangeDtr(ByVal Zweck As SerialZweck, ByVal val As Boolean)
        If Me.Visible = False Then Exit Sub
        ' Casting Zweck to a row index relies on the row order built in DgvSeriellFill.
        DgvSeriell.Rows(Zweck).Cells("DTR").Value = val

    End Sub
    Public Sub ChangeRts(ByVal Zweck As SerialZweck, ByVal val As Boolean)
        If Me.Visible = False Then Exit Sub
        DgvSeriell.Rows(Zweck).Cells("RTS").Value = val
    End Sub

    Public Sub ChangeData(ByVal Zweck As SerialZweck, ByVal val As String)
        If Me.Visible = False Then Exit Sub
        DgvSeriell.Rows(Zweck).Cells("Data").Value = val
    End Sub

    Private Sub BtClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtClear.Click
        Me.RtComTeleskop.Clear()
    End Sub

    Private Sub FormPortMonitor_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Hiding the form through BtOk does not stop the timer, but PortCheck returns at once
        ' while the form is invisible.
        TimerPort.Stop()
    End Sub

    Private Sub TimerPort_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerPort.Tick
        PortCheck()
    End Sub

    Sub PortCheck()
        If Me.Visible = False Then Exit Sub
        Dim value As Integer


        ' The row indexes below need all three rows from DgvParallelFill to be present.
        If DgvParallel.Rows.Count < 3 Then Exit Sub

        ' Polls only when an address is set and the row shows a port. If Inp throws, the exception
        ' is swallowed and the row keeps its previous bits.
        If My.Settings.DslrPortAdr > 0 And DgvParallel.Rows(0).Cells("Port").Value <> String.Empty Then
            Try
                value = Mainform.Inp(My.Settings.DslrPortAdr)
                ' Cells hold each bit as a Boolean, the only value Mono paints as checked.
                ' Example: a read of &H2C checks Bit3, Bit4 and Bit6.
                DgvParallel.Rows(0).Cells("Bit1").Value = CBool(value And &H1)
                DgvParallel.Rows(0).Cells("Bit2").Value = CBool(value And &H2)
                DgvParallel.Rows(0).Cells("Bit3").Value = CBool(value And &H4)
                DgvParallel.Rows(0).Cells("Bit4").Value = CBool(value And &H8)
                DgvParallel.Rows(0).Cells("Bit5").Value = CBool(value And &H10)
                DgvParallel.Rows(0).Cells("Bit6").Value = CBool(value And &H20)
                DgvParallel.Rows(0).Cells("Bit7").Value = CBool(value And &H40)
                DgvParallel.Rows(0).Cells("Bit8").Value = CBool(value And &H80)
            Catch ex As Exception

            End Try
        End If

        If My.Settings.PortAdrLzb > 0 And DgvParallel.Rows(1).Cells("Port").Value <> String.Empty Then
            Try
                value = Mainform.Inp(My.Settings.PortAdrLzb)
                DgvParallel.Rows(1).Cells("Bit1").Value = CBool(value And &H1)
                DgvParallel.Rows(1).Cells("Bit2").Value = CBool(value And &H2)
                DgvParallel.Rows(1).Cells("Bit3").Value = CBool(value And &H4)
                DgvParallel.Rows(1).Cells("Bit4").Value = CBool(value And &H8)
                DgvParallel.Rows(1).Cells("Bit5").Value = CBool(value And &H10)
                DgvParallel.Rows(1).Cells("Bit6").Value = CBool(value And &H20)
                DgvParallel.Rows(1).Cells("Bit7").Value = CBool(value And &H40)
                DgvParallel.Rows(1).Cells("Bit8").Value = CBool(value And &H80)
            Catch ex As Exception
            End Try
        End If

        If My.Settings.PortAdrMont > 0 And DgvParallel.Rows(2).Cells("Port").Value <> String.Empty Then
            Try
                value = Mainform.Inp(My.Settings.PortAdrMont)
                DgvParallel.Rows(2).Cells("Bit1").Value = CBool(value And &H1)
                DgvParallel.Rows(2).Cells("Bit2").Value = CBool(value And &H2)
                DgvParallel.Rows(2).Cells("Bit3").Value = CBool(value And &H4)
                DgvParallel.Rows(2).Cells("Bit4").Value = CBool(value And &H8)
                DgvParallel.Rows(2).Cells("Bit5").Value = CBool(value And &H10)
                DgvParallel.Rows(2).Cells("Bit6").Value = CBool(value And &H20)
                DgvParallel.Rows(2).Cells("Bit7").Value = CBool(value And &H40)
                DgvParallel.Rows(2).Cells("Bit8").Value = CBool(value And &H80)
            Catch ex As Exception
            End Try
        End If

    End Sub

    ''' <summary>
    ''' Holds the start time shared by TimeStart and TimeStop. TimeStop without a prior TimeStart
    ''' measures from the default Date value.
    ''' </summary>
    Dim Ta As Date
    Sub TimeStart()
        Ta = DateTime.Now
        LbTime.Text = String.Empty
    End Sub

    Sub TimeStop()
        Dim diff As TimeSpan = DateTime.Now - Ta
        ' A span of 125.3 ms is shown as "125.3 ms".
        LbTime.Text = diff.TotalMilliseconds.ToString & " ms"
    End Sub

    Private Sub BtOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtOk.Click
        Hide()
    End Sub

    Private Sub DgvParallel_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DgvParallel.CellClick
        ' Only clicks on Bit1 or on columns to its right act. Header clicks have a row index of -1
        ' and are ignored.
        If e.ColumnIndex < DgvParallel.Columns("Bit1").Index Then Exit Sub
        If e.RowIndex < 0 Then Exit Sub

        If DgvParallel.Rows(e.RowIndex).Cells("Port").Value.ToString.ToLower.StartsWith("lpt") = False Then Exit Sub

        Dim result As Boolean
        ' The cell shows the last read, up to 500 ms old, so the click inverts that state.
        result = CBool(DgvParallel.Rows(e.RowIndex).Cells(e.ColumnIndex).Value)

        If result = True Then
            ' The bit number passed is the column offset from Bit1 plus 2, so Bit1 passes 2 and
            ' Bit8 passes 9. The address comes from the hex text in the port cell.
            Mainform.LptDelBit(PortAdr(DgvParallel.Rows(e.RowIndex).Cells("Port").Value), e.ColumnIndex - DgvParallel.Columns("Bit1").Index + 2)
        Else
            Mainform.LptSetBit(PortAdr(DgvParallel.Rows(e.RowIndex).Cells("Port").Value), e.ColumnIndex - DgvParallel.Columns("Bit1").Index + 2)
        End If


    End Sub

    ''' <summary>
    ''' Reads four characters starting at position 6 as hex. For "LPT1(378)" that gives "378)", and
    ''' Val stops at ")" to return 888.
    ''' </summary>
    Private Function PortAdr(ByVal portname As String) As Long
        Dim adr As Long
        adr = CLng(Val("&H" & Mid(portname, 6, 4) & "&"))
        Return adr
    End Function

    Private Sub NLzbPulse_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NLzbPulse.ValueChanged
        ' CInt rounds the decimal value, and Math.Max keeps the interval at least 1, because a
        ' Timer interval of 0 is rejected.
        FormWebcam.TimerLzbPulse.Interval = Math.Max(1, CInt(NLzbPulse.Value))
    End Sub
End Class
