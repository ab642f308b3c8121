Public Class StartTests
    <Fact>
    Public Sub MainformStartsWithFormWebcamDockedAtItsRight()
        Dim Form = Ui.Main()
        Ui.Run(Sub()
                   Dim Webcam = Fokuspokus.My.MyProject.Forms.FormWebcam
                   Assert.True(Webcam.Visible)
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
                   Settings.Save()
                   Assert.Equal("-d -T -a -b 0.2", Settings.Dcraw)
               End Sub)
    End Sub
End Class
