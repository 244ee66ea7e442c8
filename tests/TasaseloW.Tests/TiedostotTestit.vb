''' <summary>Tiedostojen luonti, ryhmät ja turnauksen uusi aloitus.</summary>
Public Class TiedostotTestit

    <Fact>
    Public Sub TiedostojenLuontiNumeroiPelaajatSelonMukaanJaAlustaaTiedostot()
        Turnaus(5, 1500, 1900, 1700)
        Assert.Contains("tiedostot on alustettu", F.Form2.Label2.Text)
        ' Entry order is A = 1500, B = 1900, C = 1700. After creation the numbering follows
        ' falling rating, so B becomes player 1.
        Assert.Equal({"PELAAJAB", "PELAAJAC", "PELAAJAA"}, {Perus(1), Perus(2), Perus(3)}.Select(Function(p) p.NIMI.Split(" "c)(0)))
        Assert.Equal(1900, Perus(1).SELO)
        Assert.Equal(10, Perus(1).LKM)
        Assert.Equal("SK", Perus(1).SEURA.Trim)
        Assert.Equal(1700, Tulos(1, 2).SELO)
        Dim t = Tulos(6, 14)                 ' kierros KIERM + 1, paikka n + 11
        ' Fresh result slots are zeroed apart from the round number, type 1 and TULOS −10, which
        ' is the code that TeePisteet treats as an unplayed result.
        Assert.Equal({6, 1, 0, 0, -10}, {t.KR, t.TYYPPI, t.VARI, t.VASTUS, t.TULOS})
        Assert.Equal({6, 8}, {Pari(6, 8).KIERROS, Pari(6, 8).NRO})
        Dim k = Kilpailu(20)
        Assert.Equal({3, 0, 5, 100}, {k.LKM, k.KR, k.KIERM, k.KERROIN})
        Assert.Equal({4, 3, 5}, {Kilpailu(4).KR, Kilpailu(4).LKM, Kilpailu(4).KIERM})
    End Sub

    <Fact>
    Public Sub LuontiKieltaytyyKunTiedostotOnTaiIlmoittautuneitaEiOle()
        Alusta()
        Perustiedot("TST")
        F.Form2.Show()
        F.Form2.TiedostojenLuontiToolStripMenuItem.PerformClick()
        ' With nobody registered, creation stops before writing anything, so no PERUS file
        ' appears.
        Assert.Contains("ei ole vielä ilmoittautunut", Viestit.Last())
        Assert.False(File.Exists(Path.Combine(hakemisto, "PERUS.TST")))

        Turnaus(5, 1500, 1600)
        SeuraavaKierros()
        F.Form2.TiedostojenLuontiToolStripMenuItem.PerformClick()
        Assert.Contains("on jo muodostettu", Viestit.Last())
        ' A second creation after a round has been paired is refused and keeps both the round
        ' counter and the round 1 pairing.
        Assert.Equal(1, Kilpailu(20).KR)
        Assert.Equal(2, Tulos(1, 1).VASTUS)

        ' The Yes answer confirms the restart. Only after the restart does creation succeed again
        ' and zero the round, the pairing and the pair records.
        Vastaa(MsgBoxResult.Yes)
        F.Form2.TurnauksenUusiAloitusToolStripMenuItem.PerformClick()
        F.Form2.TiedostojenLuontiToolStripMenuItem.PerformClick()
        Assert.Equal(0, Kilpailu(20).KR)
        Assert.Equal(0, Kilpailu(1).KPLKM)
        Assert.Equal(0, Tulos(1, 1).VASTUS)
        Assert.Equal(0, Pari(1, 1).VALKEA)
    End Sub

    <Fact>
    Public Sub RyhmatNoinKymmenenPelaajanJaRyhmakootMuuttaa()
        Turnaus(5, Enumerable.Range(0, 25).Select(Function(i) 2000 - 10 * i).ToArray())
        ' With 25 players, the default split is 1–8, 9–16 and 17–25.
        Assert.Equal({1, 1, 2, 2, 3, 3}, {1, 8, 9, 16, 17, 25}.Select(Function(p) Perus(p).RYHNRO))

        F.Form2.RyhmäkootToolStripMenuItem.PerformClick()
        Dim r = F.TeeRyhmat
        r.ListBox1.SetSelected(11, True)     ' pelaaja 12 on ensimmäisen ryhmän viimeinen
        r.Button1.PerformClick()
        ' Marking list index 11 makes player 12 the last member of group 1, so the rest, 13–25,
        ' form group B.
        Assert.Equal({1, 1, 2, 2}, {1, 12, 13, 25}.Select(Function(p) Perus(p).RYHNRO))
        F.Form2.TiedostojenLuontiToolStripMenuItem.PerformClick()   ' ei muodostettu uudestaan
        Assert.Equal(1, Perus(12).RYHNRO)
        Assert.Equal("B", KIRJ(Perus(13).RYHNRO))

        F.Form2.RyhmäkootToolStripMenuItem.PerformClick()
        ' Marked indexes 1, 3, …, 21 close groups after players 2, 4, …, 22. This gives eleven
        ' pairs plus a final group of players 23–25.
        For rivi As Integer = 1 To 21 Step 2         ' yksitoista merkittyä riviä: kaksitoista ryhmää
            F.TeeRyhmat.ListBox1.SetSelected(rivi, True)
        Next
        F.TeeRyhmat.Button1.PerformClick()
        Assert.Equal({1, 2, 2, 11, 12, 12}, {2, 3, 4, 22, 23, 25}.Select(Function(p) Perus(p).RYHNRO))
    End Sub

    <Fact>
    Public Sub PelaajatietojenKorjausPaivittaaPerusJaTulos()
        Turnaus(5, 1500, 1600)
        F.Form4.Show()
        ' It starts True so the assertion also fails if the handler never runs.
        Dim paivitaKaytossa As Boolean = True
        Vastaa(Sub(lomake As Form)
                   Dim k = CType(lomake, Form6)
                   Dim alussa = k.Button2.Enabled
                   ' Player 2 is the 1500 entrant because numbering follows rating. The new rating
                   ' is written both to its basic record and to its round 1 result slot.
                   k.ListBox1.SelectedIndex = 1
                   k.Button1.PerformClick()
                   k.TextBox4.Text = "1555"
                   k.Button2.PerformClick()
                   k.ListBox1.ClearSelected()
                   k.Button1.PerformClick()          ' Siirrä ilman valittua riviä ei ota Päivitä-painiketta käyttöön
                   paivitaKaytossa = alussa Or k.Button2.Enabled   ' Päivitä vasta Siirrän jälkeen
                   lomake.Close()                    ' ikkunan sulkimella, ei Palaa-painikkeella
               End Sub)
        F.Form4.PelaajatietojenKorjausToolStripMenuItem.PerformClick()
        Assert.Equal(1555, Perus(2).SELO)
        Assert.Equal(1555, Tulos(1, 2).SELO)
        Assert.False(paivitaKaytossa)

        Vastaa(Sub(lomake As Form)
                   Dim k = CType(lomake, Form6)
                   k.ListBox1.SelectedIndex = 0
                   k.Button1.PerformClick()
                   k.TextBox4.Text = "1580"
                   k.Button2.PerformClick()
                   ' Button3 returns this time, and the next menu click must reopen the form after
                   ' the earlier window-close exit.
                   k.Button3.PerformClick()
               End Sub)
        F.Form4.PelaajatietojenKorjausToolStripMenuItem.PerformClick()   ' avautuu uudestaan
        Assert.Equal(1580, Perus(1).SELO)
    End Sub

    <Fact>
    Public Sub UusienSelojenPaivitysPaivittaaMyosPerusJaTulos()
        Turnaus(5, 1500, 1600)
        Dim rivi As String = Space(64)
        ' Mid writes into fixed columns of a 64-space line: name from 7, club from 25, a second
        ' field from 38, rating at 49–52 and game count right-aligned at 55–60.
        Mid(rivi, 7, 18) = "PELAAJAA"
        Mid(rivi, 25, 12) = "ETU"
        Mid(rivi, 38, 8) = "SK"
        Mid(rivi, 49, 4) = "1720"
        Mid(rivi, 55, 6) = "    44"
        ' TrimEnd makes the line end exactly at column 60, so the game count is the last thing on
        ' it.
        File.WriteAllLines(Path.Combine(hakemisto, "selolist.txt"), {"SELOLISTA", rivi.TrimEnd})   ' rivi päättyy selopeleihin
        F.Form2.Selopaivitys.PerformClick()
        ' The row is matched by name, and only PELAAJAA, player 2, changes; player 1 keeps 1600.
        Assert.Equal({1720, 44}, {Perus(2).SELO, Perus(2).LKM})   ' PELAAJAA on selonsa mukaan pelaaja 2
        Assert.Equal(1720, Tulos(1, 2).SELO)
        Assert.Equal(1600, Perus(1).SELO)
    End Sub
End Class
