''' <summary>
''' Drives the webcam window and the recording tab through the shared default forms inside Ui.Run,
''' then checks picture size, menu and button checks, control states and the files written. The zoom
''' test sets the zoom back to 100 at its end, so later tests find the picture box at that scale.
''' The series test writes into a fresh temporary folder and reads its files only after Ui.Run has
''' returned.
''' </summary>
Public Class RecordingTests
    <Fact>
    Public Sub ZoomValueChangeResizesThePictureAndChecksOnlyItsItems()
        Ui.Main()
        Ui.Run(Sub()
                   Dim Webcam = Fokuspokus.My.MyProject.Forms.FormWebcam
                   Webcam.PbWebcam.Image = New Bitmap(100, 80)
                   ' A 100 by 80 bitmap at 200% is expected to become a 200 by 160 picture box.
                   Webcam.ZoomValueChange("200%")
                   Assert.Equal(New Size(200, 160), Webcam.PbWebcam.Size)
                   Assert.True(Webcam.MZoom200.Checked And Webcam.BZoom200.Checked)
                   Assert.False(Webcam.MZoom100.Checked Or Webcam.BZoom100.Checked Or Webcam.MZoom400.Checked)
                   Assert.Equal("200%", Webcam.BZoom.Text)
                   Webcam.ZoomValueChange(100)
               End Sub)
    End Sub

    <Fact>
    Public Sub PictureSeriesOfTwoSavesTwoFilesAndEnablesTheControlsAgain()
        Dim Folder = Path.Combine(Path.GetTempPath, Path.GetRandomFileName)
        Directory.CreateDirectory(Folder)
        Dim Form = Ui.Main()
        Ui.Run(Sub()
                   Dim Webcam = Fokuspokus.My.MyProject.Forms.FormWebcam
                   Form.Tabstrip.SelectedTab = Form.TpAufnahme
                   Form.TbVrecFolder.Text = Folder
                   Form.TbVrecName.Text = "Serie"
                   Form.CbVrecExt.Text = ".png"
                   Form.NVrecNrPic.Value = 2
                   Form.BVrecPicStart.PerformClick()
                   Assert.False(Form.TbVrecName.Enabled)
                   Webcam.PbWebcam.Image = New Bitmap(64, 48)
                   Webcam.CapSaveFile()
                   Webcam.CapSaveFile()
                   ' A third save for a series of two is expected to add no file, because only
                   ' Serie0.png and Serie1.png are found afterwards.
                   Webcam.CapSaveFile()
                   Assert.True(Form.TbVrecName.Enabled And Form.CbVrecExt.Enabled And Webcam.MOpen.Enabled)
                   Assert.Equal(Form.ClLang.Text("Start"), Form.BVrecPicStart.Text)
               End Sub)
        Dim Files = Directory.GetFiles(Folder).Select(Function(f) Path.GetFileName(f)).OrderBy(Function(f) f).ToArray
        Assert.Equal({"Serie0.png", "Serie1.png"}, Files)
        Assert.Equal(48, Image.FromFile(Path.Combine(Folder, "Serie1.png")).Height)
    End Sub
End Class
