' Mainform's Load handler sets up the main window when the form opens. It loads settings, builds
' the language object and translates the texts, then opens the saved focus-point file or a default
' one, falling back to new_file if opening fails. Next it copies settings into the fields,
' prepares the data and temp folders, connects the mount and sets the switch outputs. It starts
' the version-check timer last. ClLang has to exist before any ClLang.Text call, and the file has
' to be opened before the stored SyncItem index is checked against its list.
Imports System.IO
Imports System.IO.File
Imports System.IO.Ports
Imports System.Threading
Imports System.Deployment
Imports Microsoft.VisualBasic.FileIO

Partial Public Class Mainform
    Inherits System.Windows.Forms.Form

#Region "Übersetzung"

    Private Sub Mainform_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim Appstart As Date = Date.Now
        ' If loading the settings fails, the error is ignored and startup goes on with whatever
        ' values My.Settings holds.
        Try : ClSettings.Load() : Catch oErr As Exception : End Try

        ClLang = New ClLangu(My.Settings.Language, ClLangu.Language.de, "")

        fillCbGuideSpeed()
        fillCbTrackSpeed()

        Try : TranslateForms() : Catch oErr As Exception : End Try

        'Button
        BVRecVidStart.Text = ClLang.Text("Start")
        BVrecPicStart.Text = ClLang.Text("Start")
        BDslrSerieStart.Text = ClLang.Text("Start")

        FocusStop()


        TSS_Synchro.Enabled = False
        B_SyncFocus.Enabled = False
        B_GoFocus.Enabled = False

        Dataloss = False

        FokuspokusDirectory = System.Environment.CurrentDirectory
        FokuspokusTemp = SpecialDirectories.Temp & "\Fokuspokus"

        'Pano
        CbPano.SelectedIndex = 0

        Try
            '******************* Datei öffnen******************************
            If My.Settings.Filename <> String.Empty AndAlso (Not IO.File.Exists(My.Settings.Filename) And InStr(My.Settings.Filename, "Oriontest")) Then
                My.Settings.Filename = "-"
            End If
            If My.Settings.Filename = "-" Or My.Settings.Filename = String.Empty Then
                ' For example, with a working directory of C:\App the file becomes
                ' C:\App\Oriontest.txt.
                My.Settings.Filename = System.Environment.CurrentDirectory + "\Oriontest.txt"
            End If
            Open_file(My.Settings.Filename, Nothing)

            MAnschlag.Checked = True
            TSB_Anschlag.Checked = True

            Try
                ' A negative index, or one beyond the entries Open_file loaded, is skipped.
                If My.Settings.SyncItem > -1 And My.Settings.SyncItem < LV_Fokuspunkte.Items.Count Then
                    LV_Fokuspunkte.Items(My.Settings.SyncItem).Focused = True
                    FokusSync()
                End If
            Catch oErr As Exception
            End Try

        Catch oErr As Exception
            new_file()
        End Try

        Settings2Fields()

        CbDslr.SelectedIndex = 0

        McuConform()

        'Datendirectory Fokuspokus ermitteln
        FokuspokusDataDirectory = SpecialDirectories.MyDocuments + "\Fokuspokus"

        If TbVrecFolder.Text = String.Empty Then
            TbVrecFolder.Text = FokuspokusDataDirectory
            If Not Directory.Exists(TbVrecFolder.Text) Then
                Directory.CreateDirectory(TbVrecFolder.Text)
            End If

        End If

        Try : SetColors() : Catch oErr As Exception : End Try

        SetPortNames()

        '----------------Connect-------------------------
        If Mid(My.Settings.PortMont, 1, 3) = "COM" Then
            Lx200_verbinden()
        Else
            TSS_Message.Text = ClLang.Text("Verbindung") + " " + My.Settings.PortMont
            Gb_Guide.Enabled = False
        End If
        '---------------------------------------

        SwitchOn(My.Settings.PortAdrLzb, My.Settings.PinLzb, My.Settings.PortLzb, My.Settings.ComLzbExp)

        ' The mode switch also runs when neither Pinin nor Pinout uses PinLzbMode, even without a
        ' COM mount port.
        If Mid(My.Settings.PortMont, 1, 3) = "COM" Or
            (My.Settings.Pinin <> My.Settings.PinLzbMode And My.Settings.Pinout <> My.Settings.PinLzbMode) Then
            SwitchOn(My.Settings.PortAdrLzb, My.Settings.PinLzbMode, My.Settings.PortLzb, My.Settings.ComLzbModeOn)
        End If

        ' An existing temp folder is emptied through TempDelete, and a missing one is created.
        If Directory.Exists(FokuspokusTemp) Then
            TempDelete()
        Else
            Directory.CreateDirectory(FokuspokusTemp)
        End If

        DslrShutterOff()

        FindPrograms()
        InitGuideImage()

        TimerVersionCheck.Start()

    End Sub

#End Region

End Class
