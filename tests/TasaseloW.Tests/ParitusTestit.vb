''' <summary>Paritus: KierroksenParit ja ParTyo1 ohjelman tekemillä tiedostoilla.</summary>
Public Class ParitusTestit

    ''' <summary>Kierroksen parit PARIT-tiedostosta: "valkea-musta".</summary>
    Private Function Parit(kierros As Integer) As String()
        ' Pairs are read from the round's PARIT records 1 to KPLKM, so a round with no pairs gives
        ' an empty array.
        Return Enumerable.Range(1, Kilpailu(kierros).KPLKM).Select(
            Function(j) Pari(kierros, j).VALKEA & "-" & Pari(kierros, j).MUSTA).ToArray()
    End Function

    <Fact>
    Public Sub LahinSeloEiUusintaaJaValkeaVahvemmallaPerusteella()
        Turnaus(5, 2000, 1900, 1800, 1700)
        SeuraavaKierros()
        ' Round 1 pairs neighbours by selo, giving 1-2 and 3-4.
        Assert.Equal({"1-2", "3-4"}, Parit(1))
        Tulokset("1-0", "0-1")
        SeuraavaKierros()
        ' selot: 1 2036, 2 1864, 4 1764, 3 1736; 1 ja 2 ovat jo pelanneet; 4 ja 2 pelasivat mustalla
        Assert.Equal({"4-1", "2-3"}, Parit(2))
        ' Player 4 has VARI 1 and player 1 has VARI 2 with opponent 4, matching the pair 4-1 whose
        ' first-named player is white.
        Assert.Equal({1, 2, 4}, {Tulos(2, 4).VARI, Tulos(2, 1).VARI, Tulos(2, 1).VASTUS})
    End Sub

    <Fact>
    Public Sub VariehtoEiParitaSamanVarinTarvitsijoita()
        Turnaus(5, 2000, 1900, 1800, 1700)
        ' The colour rule is set before the first pairing, so it applies when round 2 is paired.
        parienVariEhto = True
        SeuraavaKierros()
        Tulokset("1-0", "1-0")
        SeuraavaKierros()
        ' 1 ja 3 tarvitsisivat kumpikin mustan
        Assert.Equal({"4-1", "2-3"}, Parit(2))
    End Sub

    <Fact>
    Public Sub VapaakierrosHeikoimmalleJokaEiOleSitaSaanut()
        Turnaus(5, 2000, 1900, 1800)
        SeuraavaKierros()
        Assert.Equal({"1-2"}, Parit(1))
        ' With three players the weakest, player 3, gets the round 1 bye with VASTUS 0 and TULOS
        ' -1, and aktiiviLkm stays at three.
        Assert.Equal({0, -1, 3, 2}, {Tulos(1, 3).VASTUS, Tulos(1, 3).TULOS, Kilpailu(1).VARAP, aktiiviLkm - 1})
        Tulokset("1-0")
        SeuraavaKierros()
        ' Player 3 has already had the bye, so in round 2 it goes to player 2, the weakest who has
        ' not had one, and player 3 meets player 1.
        Assert.Equal(2, Kilpailu(2).VARAP)
        Assert.Equal({"3-1"}, Parit(2))
    End Sub

    <Fact>
    Public Sub UusiParitusPoistaaEdellisenJaParTyo1LukeeVaihdetutVarit()
        Turnaus(5, 2000, 1900, 1800, 1700, 1600)
        SeuraavaKierros()
        Assert.Equal({"1-2", "3-4"}, Parit(1))
        Assert.Equal(5, Kilpailu(1).VARAP)
        ' pelaajan 5 lähtöselo korjataan, ja kierros 1 paritetaan uudestaan
        F.Form4.Show()
        ' Form6 opens modally from Form4, so its delegate answer is queued first; row 4 is player
        ' 5, whose selo becomes 2100.
        Vastaa(Sub(lomake As Form)
                   Dim k = CType(lomake, Form6)
                   k.ListBox1.SelectedIndex = 4
                   k.Button1.PerformClick()
                   k.TextBox4.Text = "2100"
                   k.Button2.PerformClick()
                   k.Button3.PerformClick()
               End Sub)
        F.Form4.PelaajatietojenKorjausToolStripMenuItem.PerformClick()
        ' The Yes answer confirms re-pairing round 1, which replaces the earlier pairs.
        Vastaa(MsgBoxResult.Yes)
        F.Form4.ParienMääräminenUudestaanToolStripMenuItem.PerformClick()
        ' With player 5 now strongest the pairs become 5-1 and 2-3, player 4 takes the bye, and
        ' player 5's result is reset to TULOS -10 against opponent 1.
        Assert.Equal({"5-1", "2-3"}, Parit(1))
        Assert.Equal({4, -1, 0}, {Kilpailu(1).VARAP, Tulos(1, 4).TULOS, Tulos(1, 4).VASTUS})
        Assert.Equal({1, -10}, {Tulos(1, 5).VASTUS, Tulos(1, 5).TULOS})

        ' The result form is closed so the next access builds a fresh instance that reads the new
        ' pairs.
        F.TulostenKirjaus.Close()
        Dim t = F.TulostenKirjaus
        t.Show()
        Assert.Contains("5 PELAAJAE", CStr(t.DataGridView1.Item(1, 0).Value))
        t.Button7.PerformClick()            ' ensimmäisen parin värit vaihdetaan ja tallennetaan
        t.Button1.PerformClick()
        ' KPARIT holds white and black for each pair after the swap, and the PARIT file agrees.
        Assert.Equal({1, 5, 2, 3}, {KPARIT(0, 0), KPARIT(0, 1), KPARIT(1, 0), KPARIT(1, 1)})
        Assert.Equal({"1-5", "2-3"}, Parit(1))
    End Sub

    <Fact>
    Public Sub ViimeisenKierroksenMitatointiJaLisakierrosParitetaan()
        Turnaus(3, 2000, 1900, 1800, 1700, 1600, 1500)
        For kierros As Integer = 1 To 3
            SeuraavaKierros()
            Tulokset("1-0", "½-½", "0-1")
        Next
        F.Form4.Show()
        Vastaa(MsgBoxResult.Yes)
        F.Form4.ViimeisenKierroksenParienMitätöintiToolStripMenuItem.PerformClick()
        ' Annulling round 3 sets the round counter back to 2, clears round 3's LASKU, resets its
        ' results to VASTUS 0 and TULOS -10, and rewrites the results file as after round 2.
        Assert.Equal({2, 0}, {Kilpailu(20).KR, Kilpailu(3).LASKU})
        Assert.Equal({0, -10}, {Tulos(3, 1).VASTUS, Tulos(3, 1).TULOS})
        Assert.Contains("kierroksen 2 jälkeen", File.ReadAllLines(Path.Combine(hakemisto, "TULOKSET.TST"))(0))

        ' Forms are closed between steps so that new instances read the state from the files
        ' again.
        F.Form3.Close()
        SeuraavaKierros()                                ' kierros 3 uudestaan
        Tulokset("1-0", "½-½", "0-1")
        F.Form4.Close()
        F.Form4.Show()
        F.Form4.LisataanKilpailuunUusiKierrosToolStripMenuItem.PerformClick()
        ' Adding a round raises KIERM from 3 to 4, and round 4 is then paired with three pairs.
        Assert.Equal(4, Kilpailu(20).KIERM)
        F.Form3.Close()
        SeuraavaKierros()
        Assert.Equal({4, 3}, {Kilpailu(20).KR, Kilpailu(4).KPLKM})
        Assert.NotEqual(0, Tulos(4, 1).VASTUS)
    End Sub

    <Fact>
    Public Sub LisakierrosUudenKaynnistyksenJalkeenMyohaisenPelaajanKanssa()
        Turnaus(3, 2000, 1900, 1800, 1700, 1600, 1500)
        SeuraavaKierros()
        Tulokset("1-0", "½-½", "0-1")
        UusiPelaaja()
        For kierros As Integer = 2 To 3
            SeuraavaKierros()
            Tulokset("1-0", "½-½", "0-1")
        Next
        F.Form3.Close()
        kierrosLaskuri = 0                              ' kuten ohjelman uuden käynnistyksen jälkeen
        F.Form4.Show()
        ' Even with the counter at 0 the add-round command is enabled, and round 4 is paired with
        ' three pairs.
        Assert.True(F.Form4.LisataanKilpailuunUusiKierrosToolStripMenuItem.Enabled)
        F.Form4.LisataanKilpailuunUusiKierrosToolStripMenuItem.PerformClick()
        Assert.Equal(4, Kilpailu(20).KIERM)
        SeuraavaKierros()
        Assert.Equal({4, 3}, {Kilpailu(20).KR, Kilpailu(4).KPLKM})
    End Sub
End Class
