' Declares the enums the main form uses for mount model, preview source, panorama start position,
' tracking speed and guide speed, and wires up menu and toolbar handlers. The version-check timer
' stops itself on its first tick, so the automatic update check runs at most once per start of the
' timer.
Imports System.Environment
Imports System.Globalization.CultureInfo
Imports System.Threading
Imports System.IO.IsolatedStorage
Partial Public Class Mainform
    Inherits System.Windows.Forms.Form
#Region "Declarations"
    Delegate Sub myDelegate()
#Region "Enums"
    Public Enum LxModell
        MCU
        LX200
    End Enum
    Public Enum Preview
        None
        Dslr1
        Camera1
        Folder1
        Dslr2
        Camera2
        Folder2
    End Enum
    Public Enum PanoStartPos
        Ecke
        Mitte
        Oben
    End Enum
    Public Enum TrackSpeed
        Sterne
        Sonne
        Mond
        Erde
    End Enum
    Public Enum GuideSpeedValue
        x133
        x2
        x8
        x16
    End Enum
#End Region
#End Region
#Region "Events and Methods"
    Private Sub mSettingsLoad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mSettingsLoad.Click
        FormOptions.SettingsLoad()
        ' ChangedOptions runs after SettingsLoad so that it works on the newly loaded values.
        ChangedOptions()
    End Sub
    Private Sub TimerVersionCheck_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerVersionCheck.Tick
        'Updatecheck Code läuft getrennt und sollte mir daher bei Ausfall nicht meinen Code beeinflussen
        TimerVersionCheck.Stop()
        ' Without a network the check is skipped and the update button keeps its current
        ' visibility.
        If My.Computer.Network.IsAvailable Then
            Dim Update As New ClUpdateCheck
            BUpdateCheck.Visible = Update.UpdateCheck(False)
            ' The tooltip is shown only when an update button appears, for 5000 milliseconds.
            If BUpdateCheck.Visible Then ToolTip1.Show(BUpdateCheck.ToolTipText, ToolStrip1, New Point(250, 22), 5000)
        End If
    End Sub
    Private Sub BUpdateCheck_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BUpdateCheck.Click
        Dim Update As New ClUpdateCheck
        ' Passing True marks a check the user started, unlike the timer's False; the result again
        ' sets the button's visibility.
        BUpdateCheck.Visible = Update.UpdateCheck(True)

    End Sub
    Private Sub mPortMonitor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mPortMonitor.Click
        ' Colours are copied onto FormTecInfo before it is shown, so it matches the main form's
        ' current scheme.
        Call SetAllControlsColor(FormTecInfo, Me.BackColor, Me.ForeColor, MenuStrip.BackColor)
        FormTecInfo.Show()
    End Sub
    Private Sub BVerbinden_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BVerbinden.Click
        ' The serial port's open state decides whether a click disconnects or connects.
        If SerialPortMont.IsOpen Then Call Lx200_Trennen() Else Call Lx200_verbinden()
    End Sub
    Private Sub mForum_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mForum.Click
        PrSupport.Start()
    End Sub
#End Region
End Class
