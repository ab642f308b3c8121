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
End Class
