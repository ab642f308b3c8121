Public Class GermanTableTests
    ''' <summary>Language = Deutsch: ClLangu reads the master table Resources, as Mainform_Load creates it.</summary>
    <Fact>
    Public Sub GermanMessagesAndImageFilterComeFromResources()
        Dim Lang As New Fokuspokus.ClLangu(Fokuspokus.ClLangu.Language.de, Fokuspokus.ClLangu.Language.de, "")
        Assert.Equal("Dateiname oder Ordner fehlt.", Lang.Text("DateinameFehlt"))
        Using Dialog As New OpenFileDialog
            ' An invalid filter string throws here.
            Dialog.Filter = Lang.Text("FilterBild")
        End Using
    End Sub
End Class
