''' <summary>Muut toimet > Tiedostojen varmuuskopioinnit: vienti muistitikulle ja haku sieltä.</summary>
Public Class VarmuuskopioTestit

    <Fact>
    Public Sub VientiJaHakuPalauttavatViedynTilanteen()
        Turnaus(5, 2000, 1900, 1800, 1700)
        SeuraavaKierros()
        Tulokset("1-0", "0-1")
        Dim tikku = Path.Combine(hakemisto, "tikku")
        Directory.CreateDirectory(tikku)
        F.Form4.Show()
        ' Answering with Nothing cancels the folder choice, and the stick folder stays empty.
        Vastaa(CObj(Nothing))                           ' peruutus ei vie mitään
        F.Form4.VientiMuistitikulleToolStripMenuItem.PerformClick()
        Assert.Empty(Directory.GetFiles(tikku))
        Vastaa(tikku)
        F.Form4.VientiMuistitikulleToolStripMenuItem.PerformClick()
        Assert.Contains("6 kpl", Viestit.Last())   ' PELAAJAT, KILPAILU, PERUS, TULOS, PARIT, TULOKSET
        ' The exported bytes are kept so that the restore can be compared file by file.
        Dim viedyt = Directory.GetFiles(tikku).ToDictionary(Function(t) Path.GetFileName(t), Function(t) File.ReadAllBytes(t))

        SeuraavaKierros()                               ' pelataan kierros 2
        Assert.Equal(2, Kilpailu(20).KR)
        ' Declining the overwrite confirmation leaves the round 2 state in place.
        Vastaa(tikku, MsgBoxResult.No)
        F.Form4.HakuMuistitikultaToolStripMenuItem.PerformClick()
        Assert.Equal(2, Kilpailu(20).KR)
        ' A folder without the event's files is rejected with a message instead of a prompt.
        Vastaa(Path.GetTempPath())
        F.Form4.HakuMuistitikultaToolStripMenuItem.PerformClick()
        Assert.Contains("ei löydy turnauksen TST tiedostoja", Viestit.Last())

        ' Confirming restores every exported file byte for byte and rolls the event back to round
        ' 1.
        Vastaa(tikku, MsgBoxResult.Yes)
        F.Form4.HakuMuistitikultaToolStripMenuItem.PerformClick()
        For Each viety In viedyt
            Assert.Equal(viety.Value, File.ReadAllBytes(Path.Combine(hakemisto, viety.Key)))
        Next
        Assert.Equal(1, kierrosLaskuri)
        Assert.Equal(1, Kilpailu(20).KR)
    End Sub
End Class
