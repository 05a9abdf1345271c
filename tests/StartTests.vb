' Runs modMain.Main on the UI thread after Reset and checks what the start shows: the splash, then
' a main window whose controls are read and which the handler closes so the call can end. The
' assembly attribute turns off parallel runs, since tests share My.Settings, dtFiles and open
' forms.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>J1: the program's start, along modMain's own path.</summary>
Public Class StartTests

    <Fact>
    Public Sub StartOpensMainWindowInTrialModeWithAnEmptyList()
        Reset()
        Dim splashShown As Boolean
        Dim total As String = Nothing
        Dim addEnabled, removeEnabled, generateEnabled, exportEnabled As Boolean
        Expect(Of frmSplash)(Sub(f) splashShown = True)
        Expect(Of frmMAIN)(Sub(f)
                               total = f.lblTotal.Text
                               addEnabled = f.cmAddSong.Enabled
                               removeEnabled = f.cmRemoveFilter.Enabled
                               generateEnabled = f.cmdGenerate.Enabled
                               exportEnabled = f.cmdExportCSV.Enabled
                               f.Close()
                           End Sub)

        OnUI(Sub() modMain.Main())

        Assert.True(splashShown)
        Assert.Equal("0", total)
        Assert.False(Licensed)
        Assert.Equal("Trial Mode", LicensedTo)
        Assert.True(addEnabled)
        Assert.True(removeEnabled)
        Assert.False(generateEnabled)
        Assert.False(exportEnabled)
        Assert.True(My.Settings.SettingsUpgraded)
    End Sub
End Class
