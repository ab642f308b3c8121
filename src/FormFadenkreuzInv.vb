Imports System.Windows.Forms

Public Class FormFadenkreuzInv

    ''' <summary>
    ''' A click makes the other crosshair form repaint.
    ''' </summary>
    Private Sub FormFadenkreuzInv_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseClick
        FormFadenkreuz.Invalidate()
    End Sub

    Private Sub FormFadenkreuzInv_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseMove
        ' Mouse moves go on to the webcam form's handler, so this form acts as its input layer.
        FormWebcam.PbWebcam_MouseMove(sender, e)
    End Sub

    Private Sub FormFadenkreuzInv_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The cursor file is loaded from the directory Mainform reports.
        Me.Cursor = New Cursor(Mainform.FokuspokusDirectory & "\CursorCross.cur")
    End Sub

    ''' <summary>
    ''' The default cursor is restored before the loaded one is disposed. The check keeps the shared
    ''' stock cursor from being disposed.
    ''' </summary>
    Private Sub FormFadenkreuzInv_FormClosed(ByVal sender As Object, ByVal e As FormClosedEventArgs) Handles Me.FormClosed
        Dim c As Cursor = Me.Cursor
        Me.Cursor = Cursors.Default
        If c IsNot Cursors.Default Then c.Dispose()
    End Sub

    Private Sub FormFadenkreuzInv_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDown
        FormWebcam.PbWebcam_MouseDown(sender, e)
        ' Invalidating after the webcam handler runs makes the crosshair form draw the updated
        ' state.
        FormFadenkreuz.Invalidate()
    End Sub
End Class
