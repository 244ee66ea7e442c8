''' <summary>Vahvuusluvut, pisteet ja tilannetaulukko.</summary>
Public Class SelotTestit

    <Fact>
    Public Sub TallennettuKierrosMuuttaaSelotParametrienKertoimella()
        ' Turnaus takes the round count first and then one rating per player, so this is a
        ' five-round event whose players are numbered 1 to 5 in falling rating order.
        Turnaus(5, 2000, 1900, 1800, 1700, 1600)
        ' Lowering the coefficient from the default of 100 to 50 halves every rating change
        ' checked below.
        F.Form2.ParametritToolStripMenuItem.PerformClick()
        F.ParametrienAntaminen.ComboBox1.Text = "50"
        F.ParametrienAntaminen.Button1.PerformClick()
        F.Form3.Show()
        ' The handler is registered before the menu click that opens Form7, so it must come first;
        ' it marks the fifth list entry, which is why player 5 keeps 1600 into round 2.
        Vastaa(Sub(lomake As Form)
                   CType(lomake, Form7).ListBox1.SelectedIndex = 4
                   CType(lomake, Form7).Button1.PerformClick()
                   CType(lomake, Form7).Button2.PerformClick()
               End Sub)
        F.Form3.HuilaavatToolStripMenuItem.PerformClick()
        SeuraavaKierros()
        Tulokset("1-0", "½-½")
        ' odotus 1 / (1 + 10^(-100/400)) = 0.640: voittaja +18, häviäjä -18, tasapeli -7 / +7
        Assert.Equal({2018, 1882, 1793, 1707, 1600}, Enumerable.Range(1, 5).Select(Function(p) Tulos(2, p).SELO))
        Assert.Equal(1, Kilpailu(1).LASKU)
    End Sub

    <Fact>
    Public Sub TeePisteetPurkaaTuloksenKummallakinLaskentatavalla()
        Dim tulos0 As String = "", tulos1 As String = ""
        Dim tulos As Single
        Dim kokotulos, tulos3, aste As Integer
        ' koodi, tyyppi -> merkki, vastustajan merkki, kymmenykset, 3-1-0, laudalla
        Dim tapaukset = {({10, 1}, "1", "0", 10, 3, 1), ({5, 1}, "½", "½", 5, 1, 1), ({0, 1}, "0", "1", 0, 0, 1),
                         ({-1, 1}, "+", "-", 10, 3, 0), ({-2, 1}, "-", "+", 0, 0, 0), ({-3, 1}, "=", "=", 5, 1, 0),
                         ({-4, 1}, "-", "-", 0, 0, 0), ({-10, 3}, "=", "=", 5, 1, 0), ({-10, 2}, " ", " ", 0, 0, 0),
                         ({-10, 1}, " ", " ", 0, 0, 0)}
        For Each t In tapaukset
            ' Each case runs under both counting modes. The symbols, tenths, 3-1-0 points and aste
            ' must not change between them; only the single-value result differs.
            For Each tapa In {1, -1}
                TAPA = tapa
                TeePisteet(t.Item1(0), t.Item1(1), 3, tulos0, tulos1, tulos, kokotulos, tulos3, aste)
                Assert.Equal((t.Item2, t.Item3, t.Item4, t.Item5, t.Item6), (tulos0, tulos1, kokotulos, tulos3, aste))
                ' With TAPA −1 the result is the 3-1-0 score, otherwise the tenths divided by ten.
                ' For example, code 5 yields 1 under −1 and 0.5 under 1.
                Assert.Equal(If(tapa = -1, t.Item5, t.Item4 / 10.0F), tulos)
            Next
        Next
    End Sub

    <Fact>
    Public Sub TilannetaulukkoRyhmittainPisteidenJaSelonMukaanJaAjantasTulosNayttaaSen()
        Turnaus(5, 2000, 1900, 1800, 1700)
        F.Form2.RyhmäkootToolStripMenuItem.PerformClick()
        F.TeeRyhmat.ListBox1.SetSelected(1, True)      ' A: 1-2, B: 3-4
        F.TeeRyhmat.Button1.PerformClick()
        SeuraavaKierros()
        ' At the default coefficient of 100, player 2's upset win gives 1900 + 100·0.64 = 1964 and
        ' 2000 − 64 = 1936. The draw gives 1800 − 14 = 1786 and 1714.
        Tulokset("0-1", "½-½")
        Dim rivit = File.ReadAllLines(Path.Combine(hakemisto, "TULOKSET.TST"))
        Assert.Equal("", rivit(2))
        Assert.Equal(" ", rivit(5))                    ' ryhmien erotin
        ' Runs of spaces are collapsed before comparing, so the separator line " " in row 5
        ' becomes "". Within group B both players have 0.5, so the higher rating, 1786, ranks
        ' first.
        Assert.Equal({"A 1. PELAAJAB ETU SK 1.0 1964", "A 2. PELAAJAA ETU SK 0.0 1936", "",
                      "B 1. PELAAJAC ETU SK 0.5 1786", "B 2. PELAAJAD ETU SK 0.5 1714"},
                     rivit.Skip(3).Select(Function(r) String.Join(" ", r.Split({" "c}, StringSplitOptions.RemoveEmptyEntries))))
        Assert.True(tilannePaivitetty)

        F.Form3.TilannetaulukkoToolStripMenuItem.PerformClick()
        Dim a = F.AjantasTulos
        Assert.Equal(6, a.ListBox1.Items.Count)        ' rivit ja ryhmien erottimet
        a.Button2.PerformClick()                        ' vieritys ryhmittäin
        ' The private tick handler is invoked directly to advance the scrolling once without
        ' waiting for the timer. After that single step, group B's leader is in the list's second
        ' item.
        GetType(AjantasTulos).GetMethod("Timer1_Tick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(a, {Nothing, EventArgs.Empty})
        Assert.Contains("PELAAJAC", CStr(a.ListBox1.Items(1)))
    End Sub

    <Fact>
    Public Sub AiemmanKierroksenKorjausLaskeeSeuraavanKierroksenSelotUudestaan()
        Turnaus(5, 2000, 1900, 1800, 1700)
        SeuraavaKierros()
        ' Both higher-rated players win round 1, so round 2 ratings start from 2064, 1836, 1864
        ' and 1636 before the correction.
        Tulokset("1-0", "1-0")
        SeuraavaKierros()
        F.Form4.Show()
        F.Vertailu.Show()
        F.Vertailu.Button1.PerformClick()
        Assert.Equal(2, Kilpailu(20).VERTLAS)
        Vastaa(Sub(lomake As Form)                     ' InputBox: korjattava kierros
                   lomake.Controls.OfType(Of TextBox).First().Text = "1"
                   CType(lomake.AcceptButton, Button).PerformClick()
               End Sub)
        F.Form4.AikaisemmanKierroksenTuloksenKorjausToolStripMenuItem.PerformClick()
        Dim k = F.KorjaaTuloksia
        ' Column 2 of row 0 is the result of the first board, player 1 against player 2, and is
        ' reversed here.
        k.DataGridView1.Item(2, 0).Value = "0-1"
        k.Button1.PerformClick()
        Assert.Equal({0, 10}, {Tulos(1, 1).TULOS, Tulos(1, 2).TULOS})
        ' After the reversal, round 2 ratings are recomputed from the corrected round 1 (2000 −
        ' 64, 1900 + 64), not left at the earlier values.
        Assert.Equal({1936, 1964}, {Tulos(2, 1).SELO, Tulos(2, 2).SELO})
        Assert.Equal(0, Kilpailu(20).VERTLAS)          ' lopputulokset vaativat uuden vertailulistan
    End Sub
End Class
