''' <summary>
''' Checks how Start treats the function name given by the host: a known name passes in any letter
''' case, clears a Returnwert left from before and reports no error, while an unknown name gives
''' ErrorCode -1 and a message quoting the name exactly as passed.
''' </summary>
Public Class StartTests
    <Theory>
    <InlineData("FormularAktualisieren")>
    <InlineData("formularAKTUALISIEREN")>
    Sub KnownFunctionSucceedsWhateverItsCase(ByVal Fnkt As String)
        Dim oPlugin As PluginAPI.IPlugin = New Plugin() With {.Returnwert = "alt"}
        oPlugin.Start(New Word.Application(), Fnkt, Nothing)
        Assert.Equal(0, oPlugin.ErrorCode)
        Assert.Null(oPlugin.Returnwert)
        Assert.Equal("Keine Fehler", oPlugin.ErrorMessage)
    End Sub

    <Fact>
    Sub UnknownFunctionIsReportedAsPassed()
        Dim oPlugin As PluginAPI.IPlugin = New Plugin()
        oPlugin.Start(New Word.Application(), "fOO", Nothing)
        Assert.Equal(-1, oPlugin.ErrorCode)
        Assert.Equal("Funktion 'fOO' ist nicht vorhanden.", oPlugin.ErrorMessage)
    End Sub
End Class
