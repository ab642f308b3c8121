''' <summary>
''' Builds ClLangu with French as the language and German as the second language, then checks two
''' things. One text from each group of keys comes back in French. The texts that the program
''' compares, parses or hands on unchanged still work: Start and Stopp stay distinct, the speed
''' button caption equals MessungStart, the port name is kept, and the image filter is one that
''' OpenFileDialog accepts.
''' </summary>
Public Class FrenchTableTests
    <Fact>
    Public Sub EachGroupComesBackInFrench()
        Dim Lang As New Fokuspokus.ClLangu(Fokuspokus.ClLangu.Language.fr, Fokuspokus.ClLangu.Language.de, "")
        Assert.Equal("Langue", Lang.Text("FormOptionsLabel27Text"))
        Assert.Equal("Supprimer les lignes sélectionnées", Lang.Text("FormLogTsDeleteItemTip"))
        Assert.Equal("Français", Lang.Text("FormOptionsCbLanguageBox3"))
        Assert.Equal("Pas de connexion par", Lang.Text("KeineVerbindung"))
    End Sub

    <Fact>
    Public Sub FrenchKeepsTheTextsTheCodeComparesOrParses()
        Dim Lang As New Fokuspokus.ClLangu(Fokuspokus.ClLangu.Language.fr, Fokuspokus.ClLangu.Language.de, "")
        Assert.NotEqual(Lang.Text("Start"), Lang.Text("Stopp"))
        ' B_Speed's caption is compared with MessungStart to find the measuring step.
        Assert.Equal(Lang.Text("MessungStart"), Lang.Text("MainformB_SpeedText"))
        Assert.Equal("LPT1(0378)", Lang.Text("FormOptionsCbPortDslrBox1"))
        Using Dialog As New OpenFileDialog
            Dialog.Filter = Lang.Text("FilterBild")
        End Using
    End Sub
End Class
