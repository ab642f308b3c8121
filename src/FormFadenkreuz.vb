Imports System.Windows.Forms

Public Class FormFadenkreuz

    ''' <summary>
    ''' The webcam form's picture-box handler does all the drawing for this form.
    ''' </summary>
    Private Sub FormFadenkreuz_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        FormWebcam.PbWebcam_Paint(sender, e)
    End Sub
End Class
