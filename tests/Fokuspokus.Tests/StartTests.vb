''' <summary>
''' Starts the program's Mainform through the shared default forms and checks what starting leaves
''' behind. The webcam window should be docked at the right, an unread setting should keep its
''' default across a save, and the speed lists should show the chosen speeds after a start in
''' English. The speed test builds fresh Mainform instances and runs their load handler by
''' reflection. It restores every setting it changes in a Finally block, so later tests see them as
''' before.
''' </summary>
Public Class StartTests
    <Fact>
    Public Sub MainformStartsWithFormWebcamDockedAtItsRight()
        Dim Form = Ui.Main()
        Ui.Run(Sub()
                   Dim Webcam = Fokuspokus.My.MyProject.Forms.FormWebcam
                   Assert.True(Webcam.Visible)
                   ' Docked means the webcam window's left edge lies at the form's right edge and
                   ' both tops are level.
                   Assert.Equal(Form.Right, Webcam.Left)
                   Assert.Equal(Form.Top, Webcam.Top)
               End Sub)
    End Sub

    ''' <summary>ClSettings.Load saves My.Settings at each start, before most settings are read.</summary>
    <Fact>
    Public Sub ASettingNeverReadBeforeASaveKeepsItsDefault()
        Ui.Run(Sub()
                   Dim Settings = Fokuspokus.My.MySettings.Default
                   ' One setting read loads all of them, as the start does; Dcraw is not read.
                   Dim Read = Settings.Filename
                   ' Saving right after a single read writes the loaded values. Dcraw, still
                   ' unread, must afterwards hold its default.
                   Settings.Save()
                   Assert.Equal("-d -T -a -b 0.2", Settings.Dcraw)
               End Sub)
    End Sub

    ''' <summary>The start fills the speed lists, then translates them. A new Mainform builds its
    ''' ClLang before SavedSettings.txt is read, here in German; the file says English.</summary>
    <Fact>
    Public Sub InEnglishTheStartKeepsTheChosenSpeeds()
        Dim Form = Ui.Main()
        Ui.Run(Sub()
                   Dim Settings = Fokuspokus.My.MySettings.Default
                   Dim Before = {Settings.Language, Settings.Modell, Settings.GuideSpeedIndex, Settings.TrackSpeedIndex}
                   Dim Start = Function(Modell As Integer, Guide As Integer)
                                   Settings.Language = Fokuspokus.ClLangu.Language.en
                                   Settings.Modell = Modell
                                   Settings.GuideSpeedIndex = Guide
                                   Settings.TrackSpeedIndex = 1
                                   Form.ClSettings.Save()
                                   Settings.Language = Fokuspokus.ClLangu.Language.de
                                   Dim Started As New Fokuspokus.Mainform
                                   ' Mainform_Load is non-public, so it is found and invoked by
                                   ' reflection to run the start without showing the new form.
                                   Started.GetType.GetMethod("Mainform_Load", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Started, {Started, EventArgs.Empty})
                                   Return Started
                               End Function
                   Try
                       ' Model 0 with guide index 3 is expected to show 16x, and model 1 with
                       ' guide index 1 Center(16x). Track index 1 shows Sun in both cases.
                       Using Started = Start(0, 3)
                           Assert.Equal({"16x", "Sun"}, {Started.CB_GuideSpeed.Text, Started.CB_Trackspeed.Text})
                       End Using
                       Using Started = Start(1, 1)
                           Assert.Equal({"Center(16x)", "Sun"}, {Started.CB_GuideSpeed.Text, Started.CB_Trackspeed.Text})
                       End Using
                   Finally
                       Settings.Language = Before(0)
                       Settings.Modell = Before(1)
                       Settings.GuideSpeedIndex = Before(2)
                       Settings.TrackSpeedIndex = Before(3)
                       Form.ClSettings.Save()
                   End Try
               End Sub)
    End Sub
End Class
