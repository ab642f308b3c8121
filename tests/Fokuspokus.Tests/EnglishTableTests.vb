''' <summary>
''' Checks the English text table of ClLangu, built with Language.en as its first language. The
''' first test looks up four keys: a control text, a tooltip, a combo item and a message. The second
''' builds a FormPecLog and lets UiTranslate replace its designer label, window title and tooltip
''' with the English texts.
''' </summary>
Public Class EnglishTableTests
    <Fact>
    Public Sub EnglishTableGivesControlTextTooltipComboItemAndMessage()
        Dim Lang As New Fokuspokus.ClLangu(Fokuspokus.ClLangu.Language.en, Fokuspokus.ClLangu.Language.de, "")
        Assert.Equal("Log book", Lang.Text("MainformMLogText"))
        Assert.Equal("Delete selected rows", Lang.Text("FormLogTsDeleteItemTip"))
        Assert.Equal("German", Lang.Text("FormOptionsCbLanguageBox1"))
        Assert.Equal("No connection via", Lang.Text("KeineVerbindung"))
    End Sub

    <Fact>
    Public Sub UiTranslateInEnglishReplacesTheDesignerTexts()
        Ui.Run(Sub()
                   Dim Lang As New Fokuspokus.ClLangu(Fokuspokus.ClLangu.Language.en, Fokuspokus.ClLangu.Language.de, "")
                   Using Form As New Fokuspokus.FormPecLog
                       ' The German designer text is checked before translating, so the asserts
                       ' after UiTranslate show that it changed the text.
                       Assert.Equal("Intervall", Form.Label1.Text)
                       Lang.UiTranslate(Form, Form.ToolTip1)
                       Assert.Equal("Interval", Form.Label1.Text)
                       Assert.Equal("Record periodic error", Form.Text)
                       Assert.Equal("Interval at which the position is logged", Form.ToolTip1.GetToolTip(Form.NPecIntervall))
                   End Using
               End Sub)
    End Sub
End Class
