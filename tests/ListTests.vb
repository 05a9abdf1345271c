''' <summary>J3 to J11, J14, J15, J17: the main window's commands on the list.</summary>
Public Class ListTests

    <Fact>
    Public Sub SaveThenOpenSlgFileRoundTripsTheList()
        Dim main As frmMAIN = StartMain()
        Dim file As String = Path.Combine(NewFolder(), "list.slg")
        OnUI(Sub() main.menuSaveSLG.PerformClick())
        Assert.Equal({"No songs to save"}, Messages)

        Expect(Of frmAddSong)(Sub(f)
                                  f.txtArtist.Text = "ABBA" : f.txtTitle.Text = "Waterloo" : f.txtDiscID.Text = "SC1001"
                                  f.cmdAdd.PerformClick()
                                  f.txtTitle.Text = "Mamma Mia" : f.txtDiscID.Text = "PH2002"
                                  f.cmdAdd.PerformClick()
                                  f.cmdClose.PerformClick()
                              End Sub)
        OnUI(Sub() main.cmAddSong.PerformClick())
        Assert.Equal("2", main.lblTotal.Text)

        ChooseFile(file)
        OnUI(Sub() main.menuSaveSLG.PerformClick())
        Assert.True(IO.File.Exists(file))

        ChooseFile(file)
        OnUI(Sub() main.menuOpenSLG.PerformClick())
        Assert.Equal("4", main.lblTotal.Text)
    End Sub
End Class
