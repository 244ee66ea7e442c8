''' <summary>Form3, kierroskohtaiset toimenpiteet.</summary>
Public Class KierrosTestit

    ''' <summary>Form7:n valinta: pelaajan rivi, OK ja Palaa (tai ikkunan sulkeminen).</summary>
    Private Function Merkitse(rivi As Integer, Optional palaa As Boolean = True) As Action(Of Form)
        ' The returned delegate is queued with Vastaa and runs on the modal Form7; row n is player
        ' n+1, so row 3 marks player 4.
        Return Sub(lomake As Form)
                   Dim m = CType(lomake, Form7)
                   m.ListBox1.SelectedIndex = rivi
                   m.Button1.PerformClick()
                   If palaa Then m.Button2.PerformClick() Else lomake.Close()
               End Sub
    End Function

    <Fact>
    Public Sub PelaajamuutoksetJaSeuraavanKierroksenParit()
        Turnaus(3, 1800, 1700, 1600, 1500)
        F.Form3.Show()
        ' Before any pairing the form shows round 0, and player changes are still allowed.
        Assert.Equal("Kierros 0", F.Form3.Label1.Text)
        Assert.True(F.Form3.PelaajamuutoksetToolStripMenuItem.Enabled)
        Vastaa(Merkitse(3, False))           ' suljettu ikkunan sulkimella, ei Palaa-painikkeella
        F.Form3.HuilaavatToolStripMenuItem.PerformClick()
        Vastaa(Merkitse(2))
        F.Form3.KeskeyttaneetToolStripMenuItem.PerformClick()
        UusiPelaaja()
        ' Marking player 4 in Huilaavat gives TYYPPI 3 and TULOS -3 in that player's round 1
        ' result, and marking player 3 in Keskeyttaneet shows as TYYPPI 2 in round 3.
        Assert.Equal({3, -3}, {Tulos(1, 4).TYYPPI, Tulos(1, 4).TULOS})
        Assert.Equal(2, Tulos(3, 3).TYYPPI)

        F.Form3.SeuraavanKierroksenParitToolStripMenuItem.PerformClick()
        Assert.Equal("Kierros 1", F.Form3.Label1.Text)
        Assert.Equal(1, kierrosLaskuri)
        Dim k = Kilpailu(1)
        ' With five players known, three active and one pair, round 1 gives the late player 5 the
        ' bye, and player changes are then disabled.
        Assert.Equal({1, 5, 3, 0, 1}, {k.KR, k.LKM, k.AKTIIVIT, k.LASKU, k.KPLKM})
        Assert.Equal(1, Kilpailu(20).KR)
        Assert.False(F.Form3.PelaajamuutoksetToolStripMenuItem.Enabled)
        ' The grid count leaves out the new-row placeholder when the grid allows adding rows.
        Assert.Equal(1, F.TulostenKirjaus.DataGridView1.Rows.Count - If(F.TulostenKirjaus.DataGridView1.AllowUserToAddRows, 1, 0))
        Assert.Equal(2, Tulos(1, 1).VASTUS)
        Assert.Equal({0, -1, 5}, {Tulos(1, 5).VASTUS, Tulos(1, 5).TULOS, k.VARAP})   ' myöhäinen pelaaja mukana, vapaakierros
    End Sub

    <Fact>
    Public Sub SeuraavaKierrosKielletaanKeskenTaiKunKaikkiParitOnTaiParejaEiSynny()
        Turnaus(3, 1800, 1700)
        F.Form3.Show()
        F.Form3.TulostenKirjausToolStripMenuItem.PerformClick()
        Assert.Contains("ei ole vielä muodostettu", Viestit.Last())
        F.Form3.TilannetaulukkoToolStripMenuItem.PerformClick()
        Assert.Contains("Tilannetaulukkoa ei ole vielä tehty", Viestit.Last())

        SeuraavaKierros()
        ' Round 1 has no results yet, so pairing round 2 is refused and the round counter stays at
        ' 1.
        F.Form3.SeuraavanKierroksenParitToolStripMenuItem.PerformClick()
        Assert.Contains("kaikkia tuloksia ei ole vielä kirjattu", Viestit.Last())
        Assert.Equal(1, kierrosLaskuri)

        Tulokset("1-0")
        F.Form3.SeuraavanKierroksenParitToolStripMenuItem.PerformClick()   ' vain uusintaottelu olisi mahdollinen
        ' Two players who have already met leave no pairing, so the refusal writes nothing for
        ' round 2 and leaves both the counter and record 20 at round 1.
        Assert.Contains("ei voitu muodostaa pareja", Viestit.Last())
        Assert.Equal(1, kierrosLaskuri)
        Assert.Equal(1, Kilpailu(20).KR)
        Assert.Equal("Kierros 1", F.Form3.Label1.Text)
        Assert.Equal({0, 0}, {Kilpailu(2).KPLKM, Tulos(2, 1).VASTUS})   ' mitään ei kirjoitettu

        ' Lowering kierrosMaara to the round already paired makes the program report that all
        ' pairs exist.
        kierrosMaara = 1
        F.Form3.SeuraavanKierroksenParitToolStripMenuItem.PerformClick()
        Assert.Contains("parit on jo muodostettu", Viestit.Last())
    End Sub
End Class
