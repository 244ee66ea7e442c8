''' <summary>Ilmoittautuminen: Kysellen, Pelaajatietojen selaus ja Pelaajatiedot kopioidaan.</summary>
Public Class IlmoittautuminenTestit

    ''' <summary>
    ''' xUnit builds a new instance for each test, so every test starts with an empty UUS tournament
    ''' in its own folder.
    ''' </summary>
    Public Sub New()
        Alusta()
        Perustiedot("UUS")
    End Sub

    Private Function Pelaajat() As String()
        ' Returns the tournament's player file line by line, as stored.
        Return File.ReadAllLines(Path.Combine(hakemisto, "PELAAJAT.UUS"))
    End Function

    <Fact>
    Public Sub KysellenTallentaaRivinJaTyhjentaaKentat()
        ' Rows are fixed-width: name in columns 0-24, club in 25-32, selo in 34-37 and game count
        ' right-aligned in 38-43, 52 characters in all; the entry fields are cleared after saving.
        LuePelaajat()
        Ilmoita("Virtanen", "Matti", "TammerSK", 1850, 120)
        Dim rivi = Pelaajat().Single()
        Assert.Equal(52, rivi.Length)
        Assert.Equal("Virtanen Matti", rivi.Substring(0, 25).Trim)
        Assert.Equal("TammerSK", rivi.Substring(25, 8))
        Assert.Equal("1850", rivi.Substring(34, 4))
        Assert.Equal("   120", rivi.Substring(38, 6))
        Assert.Equal("", F.Kysellen.TextBox1.Text)
    End Sub

    <Fact>
    Public Sub KysellenOhittaaJoIlmoitetunJaVirheellisen()
        LuePelaajat()
        Ilmoita("Virtanen", "Matti", "TammerSK", 1850)
        Ilmoita("Virtanen", "Matti", "TammerSK", 1700)
        Assert.Contains("on jo tiedostossa", Viestit.Last())
        ' All three validation failures come back joined in one message, and neither rejected
        ' entry reaches the file.
        Ilmoita("", "", "", 3200)
        Assert.Equal("Pelaajan nimi puuttuu" & vbCrLf & "Anna seuratieto tai maatunnus" & vbCrLf &
                     "SELO-luku oltava välillä 1-3100", Viestit.Last())
        Assert.Single(Pelaajat())
    End Sub

    <Fact>
    Public Sub KopioidutJaKysellenLisatytSelataanPoistetaanJaTiedostotTehdaanNiista()
        ' aiempi turnaus samassa hakemistossa
        File.WriteAllLines(Path.Combine(hakemisto, "PELAAJAT.VAN"), {
            "Aho Pekka                HSK      1700    30       L",
            "Virtanen Matti           TammerSK 1850   120       L",
            "Laine Liisa              ESS      1600    12       L"})
        ' The existing list is loaded before the first entry, as the program does before
        ' registration.
        LuePelaajat()
        Ilmoita("Virtanen", "Matti", "TammerSK", 1850, 120)
        F.Form2.Show()
        F.Form2.PelaajatiedotKopioidaanToolStripMenuItem.PerformClick()
        Dim k = F.PelaajatietojenKopiointi
        k.TextBox1.Text = "VAN"
        ' Of the three VAN rows one matches the entered player, so two are copied and the file
        ' order becomes Virtanen, Aho, Laine.
        k.Button1.PerformClick()
        Assert.Contains("kopioitiin 2 pelaajaa", k.Label3.Text)   ' Virtanen oli jo ilmoittautunut
        k.TextBox1.Text = "XXX"
        k.Button1.PerformClick()
        Assert.Contains("ei löydy", Viestit.Last())

        F.Form2.PelaajatietojenSelausToolStripMenuItem.PerformClick()
        Dim l = F.Pelaajalista
        Assert.Equal(3, l.ListBox1.Items.Count)
        l.ListBox1.SetSelected(1, True)                ' Aho
        ' Deletion asks for confirmation: No leaves the file unchanged and Yes removes the
        ' selected row.
        Vastaa(MsgBoxResult.No)
        l.Button1.PerformClick()
        Assert.Equal(3, Pelaajat().Length)
        l.ListBox1.SetSelected(1, True)
        Vastaa(MsgBoxResult.Yes)
        l.Button1.PerformClick()
        Assert.Equal(2, l.ListBox1.Items.Count)
        Assert.DoesNotContain(Pelaajat(), Function(r) r.StartsWith("Aho"))

        F.Form2.TiedostojenLuontiToolStripMenuItem.PerformClick()
        ' The tournament files take the remaining two players in list order.
        Assert.Equal(2, Kilpailu(20).LKM)
        Assert.Equal("Virtanen Matti", Perus(1).NIMI.Trim)
        Assert.Equal("Laine Liisa", Perus(2).NIMI.Trim)

        l.ListBox1.SetSelected(0, True)                ' tiedostojen luonnin jälkeen ei poisteta
        l.Button1.PerformClick()
        Assert.Contains("tiedostot on jo muodostettu", Viestit.Last())
        Assert.Equal(2, Pelaajat().Length)
    End Sub
End Class
