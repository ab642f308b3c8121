''' <summary>
''' Keeps B_Ok's DialogResult at OK only while TB_Okular has text, and at None while it is empty,
''' re-checking on each text change, on each OK click and when the form gains focus. It also deletes
''' the focused row of Mainform.LV_Fokuspunkte after a Yes/No confirmation, marks Mainform.Dataloss
''' and disables list controls once the list is empty.
''' </summary>
Public Class FormFokuspunkt

    Private Sub B_Ok_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles B_Ok.Click, Me.Enter
        If Me.TB_Okular.Text = Nothing Then
            MessageBox.Show(Mainform.ClLang.Text("OkularEingeben"), Mainform.ClLang.Text("Fehler"), MessageBoxButtons.OK, MessageBoxIcon.Error)
            Me.B_Ok.DialogResult = Windows.Forms.DialogResult.None
        Else
            Me.B_Ok.DialogResult = Windows.Forms.DialogResult.OK
        End If
    End Sub

    Private Sub TB_Okular_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TB_Okular.TextChanged
        If Me.TB_Okular.Text = Nothing Then
            Me.B_Ok.DialogResult = Windows.Forms.DialogResult.None
        Else
            Me.B_Ok.DialogResult = Windows.Forms.DialogResult.OK
        End If
    End Sub

    Private Sub B_DeleteItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_DeleteItem.Click
        Try
            Dim DeleteIndex As Integer
            Dim Result As DialogResult

            Result = Nothing
            ' With no focused row, FocusedItem is Nothing, so this throws and the outer Catch
            ' shows the "ZeileMarkieren" error instead.
            Result = MessageBox.Show(Mainform.ClLang.Text("OkularLoeschen"), Mainform.LV_Fokuspunkte.FocusedItem.SubItems(1).Text, MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If Result = Windows.Forms.DialogResult.Yes Then
                Try
                    Mainform.TSS_Message.Text = Mainform.ClLang.Text("OkularGeloescht") + " " + Mainform.LV_Fokuspunkte.FocusedItem.SubItems(1).Text
                    DeleteIndex = Mainform.LV_Fokuspunkte.FocusedItem.Index
                    ' A row shown in the sync colour is the synced one, so deleting it resets
                    ' SyncItem to -1.
                    If Mainform.LV_Fokuspunkte.FocusedItem.BackColor = My.Settings.Colorsync Then
                        My.Settings.SyncItem = -1
                    End If
                    Mainform.LV_Fokuspunkte.FocusedItem.Remove()
                    ' After Remove, the next row moves into DeleteIndex; deleting index 2 of 3
                    ' rows leaves no row at index 2, hence the guard.
                    If DeleteIndex < Mainform.LV_Fokuspunkte.Items.Count Then
                        Mainform.LV_Fokuspunkte.Items(DeleteIndex).Focused = False
                    End If
                    Mainform.Dataloss = True
                Catch ex As Exception
                End Try
            Else
                Mainform.LV_Fokuspunkte.Focus()
            End If
        Catch ex As Exception
            MessageBox.Show(Mainform.ClLang.Text("ZeileMarkieren"), Mainform.ClLang.Text("Fehler"), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        Try
            ' On an empty list Items(0) throws, and the Catch runs the same disabling steps.
            If Mainform.LV_Fokuspunkte.Items(0).Text = Nothing Then
                Mainform.EmptyListEnable(False)
                Mainform.B_GoFocus.Enabled = False
            End If
        Catch ex As Exception
            Mainform.EmptyListEnable(False)
            Mainform.B_GoFocus.Enabled = False
        End Try
    End Sub

End Class
