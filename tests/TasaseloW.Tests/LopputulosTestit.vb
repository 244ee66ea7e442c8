''' <summary>Vertailulista ja kilpailun lopputulokset (Muut toimet > Lopputulokset).</summary>
Public Class LopputulosTestit

    ''' <summary>Neljä pelaajaa ryhmissä A (1-2) ja B (3-4); kierros 1: 1-2 0-1, 3-4 1-0.</summary>
    Public Sub New()
        ' Four players take part, grouped by the second choice in TeeRyhmat, and each test then
        ' starts with round 1 played and Form4 open.
        Turnaus(5, 2000, 1900, 1800, 1700)
        F.Form2.RyhmäkootToolStripMenuItem.PerformClick()
        F.TeeRyhmat.ListBox1.SetSelected(1, True)
        F.TeeRyhmat.Button1.PerformClick()
        SeuraavaKierros()
        Tulokset("0-1", "1-0")
        F.Form4.Show()
    End Sub

    Private Function Vertaus(tietue As Integer) As TYP11
        ' Reads one VERTAUS record into the shared VE buffer.
        FileOpen(11, hakemisto & "\VERTAUS." & tunnus, OpenMode.Random, , , Len(VE))
        FileGet(11, VE, tietue)
        FileClose(11)
        Return VE
    End Function

    <Fact>
    Public Sub VertailulistaRyhmittainJaYhtenaListana()
        F.Form4.VertailulistaToolStripMenuItem.PerformClick()
        Dim v = F.Vertailu
        v.Button1.PerformClick()
        ' Grouped ranking puts player 2, the winner, ahead of player 1 in group A and player 3
        ' ahead of player 4 in group B, so both SELONR and PALKNR read 2,1,3,4.
        Assert.Equal({2, 1, 3, 4}, Enumerable.Range(1, 4).Select(Function(i) Vertaus(i).SELONR))
        Assert.Equal({2, 1, 3, 4}, Enumerable.Range(1, 4).Select(Function(p) Vertaus(p).PALKNR))
        Dim p1 = Vertaus(1)
        ' Player 1 lost: 0 points, starting selo 2000 falling to 1936 for the next round, and
        ' UUDETS 0 because the player has earlier rated games.
        Assert.Equal((0.0F, 2000, 1936, 0), (p1.TULOS, p1.SELO, p1.USELO, p1.UUDETS))
        ' Record 20 keeps round 1, and round 1's record holds 1 for the grouped list.
        Assert.Equal({1, 1}, {Kilpailu(20).VERTLAS, Kilpailu(1).VERTLAS})
        Assert.Contains("PELAAJAB", CStr(v.ListBox1.Items(0)))

        v.RadioButton2.Checked = True
        v.Button1.PerformClick()
        ' pisteet, sitten uusi selo: 2 (1.0, 1964), 3 (1.0, 1836), 1 (0, 1936), 4 (0, 1664)
        Assert.Equal({2, 3, 1, 4}, Enumerable.Range(1, 4).Select(Function(i) Vertaus(i).SELONR))
        ' Player 1 is third in the single list, and round 1's flag changes to 2.
        Assert.Equal(3, Vertaus(1).PALKNR)
        Assert.Equal(2, Kilpailu(1).VERTLAS)
    End Sub

    <Fact>
    Public Sub LopputuloksetVaativatVertailulistanJaKirjoittavatTaulukonJaVerkkosivun()
        F.Form4.KilpailunLopputuloksetToolStripMenuItem.PerformClick()
        ' Without a comparison list the results are refused and no web page is written.
        Assert.Contains("vertailutiedot puuttuvat", F.Form4.Label1.Text)
        Assert.False(File.Exists(Path.Combine(hakemisto, "LOPPUTUL_TST.htm")))

        F.Form4.VertailulistaToolStripMenuItem.PerformClick()
        F.Vertailu.Button1.PerformClick()
        F.Form4.KilpailunLopputuloksetToolStripMenuItem.PerformClick()
        Dim rivit = File.ReadAllLines(Path.Combine(hakemisto, "LOPPUTUL.TST"))
        Assert.Contains(rivit, Function(r) r.StartsWith("  A-ryhmä"))
        ' sija 2: pelaaja 1, valkealla häviö sijalle 1 sijoittunutta vastaan
        Dim rivi = rivit.Single(Function(r) r.StartsWith("  2 PELAAJAA"))
        Assert.EndsWith(" 2000 v0 1  0.0 1936", rivi)
        Assert.EndsWith(" 1900 m1 2  1.0 1964", rivit.Single(Function(r) r.StartsWith("  1 PELAAJAB")))
        ' The web page holds the same text rows inside a pre block, and the printout form shows
        ' the heading.
        Dim sivu = File.ReadAllText(Path.Combine(hakemisto, "LOPPUTUL_TST.htm"))
        Assert.Contains("<pre>", sivu)
        Assert.Contains(rivi, sivu)
        Assert.Contains("LOPPUTULOKSET", F.Tulostus.RichTextBox1.Text)
    End Sub
End Class
