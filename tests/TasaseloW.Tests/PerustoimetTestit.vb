''' <summary>Alkunäyttö, perustiedot, turnauksen avaus, selolista ja parametrit (Perustoimet).</summary>
Public Class PerustoimetTestit

    ''' <summary>
    ''' Every test starts from a fresh temp folder and reset globals, and the folder itself is
    ''' created only where a test needs it.
    ''' </summary>
    Public Sub New()
        Alusta()
    End Sub

    ''' <summary>Selolistan rivi sarakkeisiinsa (0-alkuiset): 6 suku, 24 etu, 37 seura, 48 selo, 54 pelit, 62 lippu.</summary>
    Private Function SeloRivi(suku As String, etu As String, seura As String, selo As Integer, pelit As Integer) As String
        ' Mid replaces characters in place at 1-based positions, so column 7 is index 6; shorter
        ' values leave the rest of their field as spaces, and numbers are right-aligned with
        ' PadLeft.
        Dim r As String = Space(64)
        Mid(r, 7, 18) = suku
        Mid(r, 25, 12) = etu
        Mid(r, 38, 8) = seura
        Mid(r, 49, 4) = CStr(selo).PadLeft(4)
        Mid(r, 55, 6) = CStr(pelit).PadLeft(6)
        Mid(r, 63, 1) = "L"
        Return r
    End Function

    <Fact>
    Public Sub AlkunaytossaOnViimeksiKaytettyHakemistoJaHaeVaihtaaSen()
        Dim kansio = Alusta()
        ' The returned path is created so that Form1 accepts it as an existing folder.
        Directory.CreateDirectory(kansio)
        F.Form1.Show()
        F.Form1.TextBox2.Text = kansio
        F.Form1.Button1.PerformClick()      ' Jatka tallettaa hakemiston listaan
        F.Form1.Close()
        ' hakemisto is cleared before reopening, so the folder shown must come from Form1's saved
        ' list rather than the global.
        hakemisto = ""
        F.Form1.Show()
        Assert.Equal(kansio, F.Form1.TextBox2.Text)

        ' Button3 opens the folder dialog modally: the queued path is confirmed, and later the
        ' Nothing answer cancels.
        Vastaa(Path.GetTempPath())
        F.Form1.Button3.PerformClick()
        Assert.Equal(Path.GetTempPath(), F.Form1.TextBox2.Text)
        Vastaa(CObj(Nothing))
        F.Form1.Button3.PerformClick()      ' peruutus ei muuta hakemistoa
        Assert.Equal(Path.GetTempPath(), F.Form1.TextBox2.Text)

        ' Button4 reports the help file name through a message.
        F.Form1.Button4.PerformClick()
        Assert.Contains("TasaseloW.chm", Viestit.Last())
    End Sub

    <Fact>
    Public Sub PerustiedotLuovatPelaajaJaKilpailutiedoston()
        ' Valid details create the player file and KILPAILU record 20 with the code, name, round
        ' count, the factor 100 and TAPA 1, and the code is also copied to Form1.
        Perustiedot("ABC", "7")
        Assert.True(File.Exists(Path.Combine(hakemisto, "PELAAJAT.ABC")))
        Dim k = Kilpailu(20)
        Assert.Equal("ABC", k.TUNNUS)
        Assert.Equal("Testiturnaus", k.KILPNIMI.Trim)
        Assert.Equal(7, k.KIERM)
        Assert.Equal(100, k.KERROIN)
        Assert.Equal(1, k.TAPA)
        Assert.Equal("ABC", F.Form1.TextBox1.Text)
    End Sub

    <Fact>
    Public Sub PuuttuvaTietoVirheellinenKierrosmaaraTaiVarattuTunnusEiLuoMitaan()
        ' An empty code and a round count outside 3-15 are each rejected before anything is
        ' written, so the folder is either missing or empty.
        Perustiedot("", "5")
        Assert.Contains("Anna uudelle turnaukselle kaikki tiedot", Viestit.Last())
        Perustiedot("ABC", "16")
        Assert.Contains("Kierrosmäärä pitää olla välillä 3-15", Viestit.Last())
        Assert.False(Directory.Exists(hakemisto) AndAlso Directory.GetFiles(hakemisto).Any())

        Directory.CreateDirectory(hakemisto)
        ' An existing player file, even an empty one, marks the code as taken and no KILPAILU file
        ' is created; another code then succeeds with the default five rounds.
        File.WriteAllText(Path.Combine(hakemisto, "PELAAJAT.ABC"), "")
        Perustiedot("ABC")
        Assert.Equal("Anna turnaukselle uusi tunnus", Viestit.Last())
        Assert.False(File.Exists(Path.Combine(hakemisto, "KILPAILU.ABC")))
        Perustiedot("XYZ")
        Assert.Equal(5, Kilpailu(20).KIERM)
    End Sub

    <Fact>
    Public Sub JatkaAvaaTurnauksenTunnuksella()
        Perustiedot("ABC", "6")
        F.Form1.Close()
        ' Title and round count are cleared first, so Jatka must read them back from the files;
        ' afterwards the code box is locked.
        otsikko = "" : kierrosMaara = 0
        F.Form1.Show()
        F.Form1.TextBox1.Text = "ABC"
        F.Form1.TextBox2.Text = hakemisto
        F.Form1.Button1.PerformClick()
        Assert.Equal("Testiturnaus", otsikko.Trim)
        Assert.Equal(6, kierrosMaara)
        Assert.False(F.Form1.TextBox1.Enabled)
    End Sub

    <Fact>
    Public Sub JatkaTuntemattomallaTaiIlmanTunnustaAntaaViestin()
        Directory.CreateDirectory(hakemisto)
        F.Form1.Show()
        F.Form1.TextBox1.Text = "XYZ"
        F.Form1.TextBox2.Text = hakemisto
        ' An unknown code, and a missing code with RadioButton2 chosen, each produce their own
        ' message.
        F.Form1.Button1.PerformClick()
        Assert.Contains("perustietoja ei löydy", Viestit.Last())
        F.Form1.TextBox1.Text = ""
        F.Form1.RadioButton2.Checked = True
        F.Form1.Button1.PerformClick()
        Assert.Equal("Turnauksen tunnus puuttuu!", Viestit.Last())
    End Sub

    <Fact>
    Public Sub SelolistaltaHaetutTallentuvatJaJoIlmoitettuOhitetaan()
        Perustiedot("ABC")
        ' The first line is a header, and the data rows use SeloRivi's fixed columns.
        File.WriteAllLines(Path.Combine(hakemisto, "selolist.txt"), {"SELOLISTA 1.12.2026",
            SeloRivi("VIRTANEN", "MATTI", "TammerSK", 1850, 120),
            SeloRivi("KIVIRANTA", "PEKKA", "HSK", 1700, 30)})
        F.Form2.Show()
        F.Form2.SelolistaltaToolStripMenuItem.PerformClick()
        Dim s = F.Selolistalta
        ' The lowercase search "vir" finds VIRTANEN but not KIVIRANTA.
        s.TextBox1.Text = "vir"
        ' Button1_Click is called directly rather than through PerformClick.
        s.Button1_Click(Nothing, Nothing)
        Assert.Equal(1, s.ListBox1.Items.Count)      ' haku sukunimen alusta
        ' The same selection is added twice; the second is refused as already in the file, leaving
        ' one row.
        For kerta As Integer = 1 To 2
            s.ListBox1.SelectedIndex = 0
            s.Button2.PerformClick()
            s.Button3.PerformClick()
        Next
        Assert.Contains(Viestit, Function(v) v.Contains("on jo tiedostossa"))
        Dim rivit = File.ReadAllLines(Path.Combine(hakemisto, "PELAAJAT.ABC"))
        Assert.Single(rivit)
        Assert.Equal("VIRTANEN MATTI", rivit(0).Substring(0, 25).Trim)
        Assert.Equal("TammerSK", rivit(0).Substring(25, 8))
        Assert.Equal("1850", rivit(0).Substring(34, 4))
    End Sub

    <Fact>
    Public Sub UusienSelojenPaivitysJaParametrit()
        Perustiedot("ABC")
        Dim lista = Path.Combine(hakemisto, "selolist.txt")
        File.WriteAllLines(lista, {"SELOLISTA 1", SeloRivi("VIRTANEN", "MATTI", "TammerSK", 1850, 120)})
        F.Form2.Show()
        F.Form2.SelolistaltaToolStripMenuItem.PerformClick()
        F.Selolistalta.TextBox1.Text = "VIR"
        F.Selolistalta.Button1_Click(Nothing, Nothing)
        F.Selolistalta.ListBox1.SelectedIndex = 0
        F.Selolistalta.Button2.PerformClick()
        F.Selolistalta.Button3.PerformClick()
        ' A newer list changes the selo to 1912 and the game count to 140, and Selopaivitys writes
        ' both into the existing row.
        File.WriteAllLines(lista, {"SELOLISTA 2", SeloRivi("VIRTANEN", "MATTI", "TammerSK", 1912, 140)})
        F.Form2.Selopaivitys.PerformClick()
        Dim rivi = File.ReadAllLines(Path.Combine(hakemisto, "PELAAJAT.ABC"))(0)
        Assert.Equal("1912", rivi.Substring(34, 4))
        ' Val reads the right-aligned count from its six columns.
        Assert.Equal(140, CInt(Val(rivi.Substring(38, 6))))

        F.Form2.ParametritToolStripMenuItem.PerformClick()
        Dim p = F.ParametrienAntaminen
        p.ComboBox1.Text = "10"
        p.Button1.PerformClick()
        ' Factor 10 is outside 20-300 and leaves the stored 100 unchanged.
        Assert.Equal("Selokerroin oltava välillä 20-300", Viestit.Last())
        Assert.Equal(100, Kilpailu(20).KERROIN)
        p.ComboBox1.Text = "150"
        ' A valid factor with RadioButton2 stores KERROIN 150 and TAPA -1.
        p.RadioButton2.Checked = True
        p.Button1.PerformClick()
        Assert.Equal(150, Kilpailu(20).KERROIN)
        Assert.Equal(-1, Kilpailu(20).TAPA)
    End Sub
End Class
