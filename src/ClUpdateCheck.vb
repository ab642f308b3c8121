Imports System
Imports System.Globalization
Imports System.Windows.Forms
Imports System.IO


''' <summary>
''' Checks a text file on the update site for a newer release of the running program and can offer
''' to download it. The message texts are chosen once, in the constructor.
''' </summary>
Public Class ClUpdateCheck
    Const VersionCheckSite As String = "http://updates.example/Software/UpdateCheck/"
    Private VersionCheck As String = "Version Check"
    Private NewVersion As String = "There is a newer version of this program available. Download now?"
    Private NoNewVersion As String = "Currently there is no newer version of this program available."

    ''' <summary>
    ''' These are the keys of the "key=value" lines in the downloaded version file. A line's value
    ''' is everything after its key.
    ''' </summary>
    Const ProgNameId As String = "Program="
    Const MajorId As String = "Major="
    Const MinorId As String = "Minor="
    Const BuildId As String = "Build="
    Const RevisionId As String = "Revision="
    Const DownloadFileId As String = "DownloadFile="

    Private Flang As String = "En"
    Private English As String = "En"
    Private Deutsch As String = "De"

    Public Sub New()

        Try
            Flang = Mid(CultureInfo.CurrentUICulture.TwoLetterISOLanguageName, 1, 2)
            Flang = Mid(UCase(Flang), 1, 1) & Mid(Flang, 2, 1)
        Catch ex As Exception
            Flang = English
        End Try

        If Flang = "De" Then
            VersionCheck = "Versionsprüfung"
            NewVersion = "Eine neuere Programmversion ist verfügbar. Jetzt herunterladen?"
            NoNewVersion = "Es ist zur Zeit keine neuere Programmversion verfügbar. Sie sind auf dem aktuellen Stand."
        End If
    End Sub
    ''' <summary>
    ''' Returns True only when the server lists a newer version that was not downloaded here. It
    ''' returns False on a download or read error, on rejected info, when up to date, or after a
    ''' successful download. dialog decides whether result messages and the download offer are
    ''' shown.
    ''' </summary>
    Public Function UpdateCheck(ByVal dialog As Boolean) As Boolean
        Dim Line As String = String.Empty
        ' A value of -1 marks a version part that the file did not supply.
        Dim vMajor As Integer = -1
        Dim vMinor As Integer = -1
        Dim vBuild As Integer = -1
        Dim vRevision As Integer = -1
        Dim DownloadFile As String = String.Empty
        Dim NewVersion As Boolean = False

        ' The two-argument DownloadFile does not overwrite an existing file, so a leftover from an
        ' earlier check is removed first.
        If File.Exists(TempFileName) Then
            File.Delete(TempFileName)
        End If
        Try

            ' The server file is named after the assembly, so each program fetches its own version
            ' info into the temp file.
            My.Computer.Network.DownloadFile(DownLoadPath(My.Application.Info.AssemblyName), TempFileName)

        Catch e As Exception
            If dialog Then

                'something went wrong. here we can assume that there is no internet
                'connection or the host server is down or the program name is not 
                'on the server


                MessageBox.Show(e.Message, "Version Check", MessageBoxButtons.OK, MessageBoxIcon.[Error])
            End If
            Return False
        End Try

        Dim sr As New StreamReader(TempFileName)
        Try

            ' reading key/value pairs
            While Not sr.EndOfStream
                Dim CurrentLine As String = sr.ReadLine()
                ' Keys must start the line and match case. A repeated key keeps its last value,
                ' and a non-numeric version makes Integer.Parse throw into the catch below.
                If CurrentLine.StartsWith(ProgNameId) Then
                    Line = Mid(CurrentLine, Len(ProgNameId) + 1)
                End If
                If CurrentLine.StartsWith(MajorId) Then
                    vMajor = Integer.Parse(Mid(CurrentLine, Len(MajorId) + 1))
                End If
                If CurrentLine.StartsWith(MinorId) Then
                    vMinor = Integer.Parse(Mid(CurrentLine, Len(MinorId) + 1))
                End If
                If CurrentLine.StartsWith(BuildId) Then
                    vBuild = Integer.Parse(Mid(CurrentLine, Len(BuildId) + 1))
                End If
                If CurrentLine.StartsWith(RevisionId) Then
                    vRevision = Integer.Parse(Mid(CurrentLine, Len(RevisionId) + 1))
                End If
                If CurrentLine.StartsWith(DownloadFileId) Then
                    DownloadFile = Mid(CurrentLine, Len(DownloadFileId) + 1)
                End If
            End While
            sr.Close()

        Catch e As Exception
            MessageBox.Show(e.Message, VersionCheck, MessageBoxButtons.OK, MessageBoxIcon.[Error])
            sr.Close()
            Return False
        End Try

        ' A missing part takes the running version's value, so it compares equal and the other
        ' parts decide.
        If vMajor = -1 Then
            vMajor = My.Application.Info.Version.Major
        End If

        If vMinor = -1 Then
            vMinor = My.Application.Info.Version.Minor
        End If
        If vBuild = -1 Then
            vBuild = My.Application.Info.Version.Build
        End If
        If vRevision = -1 Then
            vRevision = My.Application.Info.Version.Revision
        End If

        'check if versioninfo for correct programname
        If Not (Line = My.Application.Info.AssemblyName) Or DownloadFile = String.Empty Then

            ' This is reached when the file names another program or gives no download address,
            ' and the info is rejected.
            If dialog Then
                MessageBox.Show("Error in downloaded version info", VersionCheck, MessageBoxButtons.OK, MessageBoxIcon.[Error])
            End If
            Return False
        End If


        'version compare
        If vMajor > My.Application.Info.Version.Major Then
            NewVersion = True
        End If
        If vMajor = My.Application.Info.Version.Major And vMinor > My.Application.Info.Version.Minor Then
            NewVersion = True
        End If
        If vMajor = My.Application.Info.Version.Major And vMinor = My.Application.Info.Version.Minor And vBuild > My.Application.Info.Version.Build Then
            NewVersion = True
        End If
        If vMajor = My.Application.Info.Version.Major And vMinor = My.Application.Info.Version.Minor And vBuild = My.Application.Info.Version.Build And vRevision > My.Application.Info.Version.Revision Then
            NewVersion = True
        End If
        If NewVersion Then
            If dialog Then
                If MessageBox.Show(Me.NewVersion, VersionCheck, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                    Dim FileDlg As New SaveFileDialog
                    ' The suggested name is the text after the last "/". LastIndexOf is 0-based
                    ' and Mid is 1-based, so for "a/b/setup.zip" index 3 gives start 5, which
                    ' yields "setup.zip". Without a slash, the whole address is used.
                    FileDlg.FileName = Mid(DownloadFile, DownloadFile.LastIndexOf("/") + 2)
                    FileDlg.OverwritePrompt = True
                    If FileDlg.ShowDialog = DialogResult.OK And FileDlg.FileName <> String.Empty Then
                        Try
                            ' The download shows the platform's progress UI, uses a 500 ms
                            ' connection timeout and overwrites the chosen file. Success clears
                            ' the flag, so the method returns False.
                            My.Computer.Network.DownloadFile(DownloadFile, FileDlg.FileName, String.Empty, String.Empty, True, 500, True)
                            NewVersion = False

                        Catch ex As Exception
                            MessageBox.Show(ex.Message, My.Application.Info.AssemblyName, MessageBoxButtons.OK, MessageBoxIcon.[Error])

                        End Try
                    End If
                End If
            End If
        Else
            If dialog Then
                MessageBox.Show(Me.NoNewVersion, VersionCheck, MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        End If
        Return NewVersion
    End Function
    Private Function TempFileName() As String
        ' The file name is fixed in the user's temp folder, so every check reuses the same file.
        Dim FileName As String = FileIO.SpecialDirectories.Temp & "\VersionCheck.txt"
        Return FileName

    End Function
    Private Function DownLoadPath(ByVal programname As String) As String
        Dim Down As String = VersionCheckSite & programname
        Return Down
    End Function
End Class
