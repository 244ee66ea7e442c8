' Form for the round-level actions of a tournament whose state lives in random-access files inside
' hakemisto, each named by its type with tunnus as the extension. KILPAILU record 20 holds the
' tournament-wide data, and its KR field counts the rounds played. KILPAILU record n holds round
' n, while TULOS and PARIT keep round r in records 1000*r plus the player or pair number. On load
' the form copies kierrosLaskuri, pelaajaLkm and aktiiviLkm from these files into shared
' variables, and the menu handlers then read and rewrite the same records, each opening and
' closing its own file numbers. Handlers that change the number of rounds update both the files
' and kierrosLaskuri or kierrosMaara, so that later handlers see the new state.
Imports System.IO

Public Class Form4
    ''' <summary>
    ''' The fetch handler also runs this handler again, so the counters, the counts and every menu
    ''' state set here are recomputed from the files and the shared variables.
    ''' </summary>
    Private Sub Form4_load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Without the PERUS file the tournament has not been set up, so the counter is zeroed,
        ' LuePelaajat reads the players and the user is sent back to the basic functions.
        tiedPolku = hakemisto + "\" + "PERUS." + tunnus
        If File.Exists(tiedPolku) = False Then
            kierrosLaskuri = 0
            Call LuePelaajat()
            MsgBox("Turnauksen tiedostot on perustamatta, " + vbCrLf + "siirry takaisin TURNAUKSEN PERUSTOIMET-näytölle.")
            Me.Close()
        End If

        Label1.Text = ""

        tiedPolku = hakemisto + "\" + "KILPAILU." + tunnus
        If File.Exists(tiedPolku) = True Then
            FileOpen(10, tiedPolku, OpenMode.Random, , , Len(ki))
            FileGet(10, ki, 20)
            kierrosLaskuri = ki.KR
            ' With no rounds played, record 1 supplies the player counts; otherwise the latest
            ' round's record does, so KR=3 reads record 3.
            If kierrosLaskuri = 0 Then
                FileGet(10, ki, kierrosLaskuri + 1)
                'ekatiedot
            Else
                FileGet(10, ki, kierrosLaskuri)
            End If
            pelaajaLkm = ki.LKM
            aktiiviLkm = ki.AKTIIVIT
            FileClose(10)
        Else
            MsgBox("Turnauksen tiedostoja ei ole vielä alustettu")
        End If
        ' Adding a round is offered only once all kierrosMaara rounds are played: at 7 of 7 it is
        ' enabled, at 6 of 7 it stays off.
        If kierrosLaskuri < kierrosMaara Then
            LisataanKilpailuunUusiKierrosToolStripMenuItem.Enabled = False
        Else
            LisataanKilpailuunUusiKierrosToolStripMenuItem.Enabled = True
        End If

        ' These actions all work on an existing round, so they stay off until at least one round
        ' exists.
        If kierrosLaskuri = 0 Then
            LopputuloksetToolStripMenuItem.Enabled = False
            AikaisemmanKierroksenTuloksenKorjausToolStripMenuItem.Enabled = False
            ParienMääräminenUudestaanToolStripMenuItem.Enabled = False
            ViimeisenKierroksenParienMitätöintiToolStripMenuItem.Enabled = False
        Else
            LopputuloksetToolStripMenuItem.Enabled = True
            AikaisemmanKierroksenTuloksenKorjausToolStripMenuItem.Enabled = True
            ParienMääräminenUudestaanToolStripMenuItem.Enabled = True
            ViimeisenKierroksenParienMitätöintiToolStripMenuItem.Enabled = True
        End If

        If kierrosLaskuri = 0 Then
            Label1.Text = "Jos haluat päästä tekemään ensimmäiseen kierrokseen" + vbCrLf +
                          "liittyviä pelaajamuutoksia, siirry osioon Perustoiminnot" + vbCrLf +
                          "ja siellä valikon Ilmoittautuminen... kohtaan" + vbCrLf +
                          "Turnauksen uusi aloitus"

        End If
        Form3.Close()

    End Sub

    Private Sub TurnausotsikonKorjaus_Click(sender As Object, e As EventArgs) Handles TurnausotsikonKorjaus.Click

        Dim vanhaOtsikko, uusiotsikko As String
        Dim pituus As Integer
        Dim tarkistus As Boolean = False

        tiedPolku = hakemisto + "\" + "KILPAILU." + tunnus
        ' The title is kept in KILPNIMI of record 20, and the file stays open through the prompt
        ' loop so that the accepted title is written back into the same record.
        FileOpen(10, tiedPolku, OpenMode.Random, , , Len(ki))
        FileGet(10, ki, 20)
        vanhaOtsikko = ki.KILPNIMI
        ' The loop ends when a title of at most 50 characters is stored or when the prompt returns
        ' empty, which leaves record 20 unchanged; the file is closed in both cases.
        Do While tarkistus = False
            uusiotsikko = InputBox("Korjaa turnauksen otsikkotieto" + vbCrLf +
                                   "(otsikon pituus enintään 50 merkkiä)", , vanhaOtsikko)
            If uusiotsikko = "" Then Exit Do
            pituus = uusiotsikko.Length
            If pituus <= 50 Then
                ' Substring(0, pituus) is the whole input, and it also goes to the shared otsikko
                ' that the standings heading prints.
                ki.KILPNIMI = uusiotsikko.Substring(0, pituus)
                FilePut(10, ki, 20)
                otsikko = uusiotsikko.Substring(0, pituus)
                tarkistus = True
            Else
                ' A title that is too long comes back as the prompt default cut to its first 50
                ' characters, so a 60-character entry is offered again as 50 characters for
                ' editing.
                vanhaOtsikko = uusiotsikko.Substring(0, 50)
                tarkistus = False
            End If

        Loop
        FileClose(10)

    End Sub

    Private Sub PelaajatietojenKorjausToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PelaajatietojenKorjausToolStripMenuItem.Click

        ' Form6Param is set before the modal ShowDialog so the value is in place when Form6 opens.
        Form6Param = "korjaus"
        Form6.ShowDialog()

    End Sub

    Private Sub VertailulistaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles VertailulistaToolStripMenuItem.Click
        Vertailu.BringToFront()
        Vertailu.Show()
    End Sub

    Private Sub ParienMääräminenUudestaanToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ParienMääräminenUudestaanToolStripMenuItem.Click

        Dim VirheKoodi As Boolean
        ' The answer is stored in the form's DialogResult property and then compared with
        ' DialogResult.Yes.
        DialogResult = MsgBox("Muodostetaanko kierroksen " + CStr(kierrosLaskuri) + " parit uudestaan? ",
                                                    vbYesNo)
        If (DialogResult = DialogResult.Yes) Then

            ' KierroksenParit forms the current round's pairs again, and a True VirheKoodi is
            ' handled here as success.
            KierroksenParit(VirheKoodi)

            If VirheKoodi = True Then
                ' On success the round's record gets the current aktiiviLkm and has LASKU reset to
                ' 0, through the path tiedPolku holds at this moment.
                FileOpen(10, tiedPolku, OpenMode.Random, , , Len(ki))
                FileGet(10, ki, kierrosLaskuri)
                ki.AKTIIVIT = aktiiviLkm
                ki.LASKU = 0
                FilePut(10, ki, kierrosLaskuri)
                FileClose(10)
                MsgBox("Kierroksen " + CStr(kierrosLaskuri) + " parit on muodostettu uudestaan")
            Else
                MsgBox("Uusia pareja kierrokselle " + CStr(kierrosLaskuri) + " ei voitu on muodostaa")
            End If

        End If
    End Sub

    Private Sub AikaisemmanKierroksenTuloksenKorjausToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AikaisemmanKierroksenTuloksenKorjausToolStripMenuItem.Click
        Dim tuokierros, alkoteksti, lopputeksti As String
        Dim numerotarkistus As Boolean
        Dim kierr As Integer
        alkoteksti = ""
        lopputeksti = "Anna sen kierroksen numero," + vbCrLf + "jonka tietoja haluat korjata."

        ' The loop repeats until a valid round is given, and empty input leaves without opening
        ' anything.
        Do While numerotarkistus = False
            tuokierros = InputBox(alkoteksti + lopputeksti)
            If tuokierros = "" Then Exit Sub
            If IsNumeric(tuokierros) Then
                ' The Val result is stored in an Integer, so a fractional entry is rounded, e.g.
                ' "2.7" becomes round 3.
                kierr = Val(tuokierros)
                ' Only completed earlier rounds qualify: with kierrosLaskuri 5, rounds 1 to 4 are
                ' accepted and round 5 is refused.
                If kierr >= 1 And kierr < kierrosLaskuri Then
                    numerotarkistus = True
                End If
            End If
            ' The error prefix is rebuilt on every pass but is shown only when the loop asks
            ' again.
            alkoteksti = "Kierros " + tuokierros + "  ei kelpaa, anna uudestaan." + vbCrLf +
                         "(viimeisimmän kierroksen tietoja voi korjata " + vbCrLf + "kierroskohtaisissa toimenpiteissä)" + vbCrLf
        Loop
        ' The chosen round reaches KorjaaTuloksia through the shared Form8Param, which is set
        ' before the form is shown.
        Form8Param = kierr
        KorjaaTuloksia.Show()

    End Sub

    Private Sub KilpailunLopputuloksetToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles KilpailunLopputuloksetToolStripMenuItem.Click

        Dim rivi, ryhmanalku, ryhma, apu, tulos0, tulos1, viesti, otsikkoryhma As String
        Dim tulosteenLeveys, nimenPituus, i, j, kr, luku1, vastustajanSija, pelaajaNro, vertailuTapa, selo, kokotulos, tulos3, aste As Integer
        Dim tulos, pisteet As Single

        ' File numbers: 1 is the output text, 6 PERUS, 8 TULOS, 11 VERTAUS and 10 KILPAILU; both
        ' exit paths call FileClose on all five.
        tiedPolku = hakemisto + "\" + "LOPPUTUL." + tunnus
        FileOpen(1, tiedPolku, OpenMode.Output)

        tiedPolku = hakemisto + "\" + "PERUS." + tunnus
        FileOpen(6, tiedPolku, OpenMode.Random, , , Len(pe))

        tiedPolku = hakemisto + "\" + "TULOS." + tunnus
        FileOpen(8, tiedPolku, OpenMode.Random, , , Len(tu))

        tiedPolku = hakemisto + "\" + "VERTAUS." + tunnus
        FileOpen(11, tiedPolku, OpenMode.Random, , , Len(VE))


        tiedPolku = hakemisto + "\" + "KILPAILU." + tunnus
        If File.Exists(tiedPolku) = True Then
            FileOpen(10, tiedPolku, OpenMode.Random, , , Len(ki))
            FileGet(10, ki, 20)
            ' The standings rely on VERTAUS, so VERTLAS in record 20 must equal the current round;
            ' otherwise the reason goes to Label1, and the LOPPUTUL file opened for output is left
            ' empty.
            If ki.VERTLAS <> kierrosLaskuri Then
                viesti = "Kierroksen " + CStr(kierrosLaskuri) + " vertailutiedot puuttuvat, " +
                       vbCrLf + "aja ensin tämän kierroksen vertailulista."
                Label1.Text = viesti
                FileClose(1)
                FileClose(6)
                FileClose(8)
                FileClose(10)
                FileClose(11)
                Exit Sub
            End If
            FileGet(10, ki, kierrosLaskuri)
            ' If KILPAILU is missing, vertailuTapa stays 0 and neither kind of heading is printed.
            vertailuTapa = ki.VERTLAS
        End If

        ' The name column is the longest trimmed name plus 2, with a minimum of 18: a 20-character
        ' longest name gives 22, a 10-character one gives 18.
        tulosteenLeveys = 1
        For i = 1 To pelaajaLkm
            FileGet(6, pe, i)
            apu = Trim(pe.NIMI)
            nimenPituus = Len(apu)
            If nimenPituus > tulosteenLeveys Then tulosteenLeveys = nimenPituus
        Next i
        tulosteenLeveys = tulosteenLeveys + 2
        If tulosteenLeveys < 18 Then tulosteenLeveys = 18

        'tulostuksen otsikko
        rivi = "  LOPPUTULOKSET "
        PrintLine(1, rivi)
        rivi = "  " + tunnus + "   " + Trim(otsikko) + "    Kierros:  " + CStr(kierrosLaskuri)
        PrintLine(1, rivi)
        PrintLine(1, " ")
        ryhmanalku = " "

        ' rivin loppuosan otsikkoryhmän muodostaminen
        apu = ""
        ' Each played round gets a label, 5 wide above 99 players and 4 wide otherwise, so 3
        ' rounds with 40 players give "   1.   2.   3.".
        For kr = 1 To kierrosLaskuri
            If pelaajaLkm > 99 Then apu = apu + String.Format("{0,5}", kr) + "."
            If pelaajaLkm < 100 Then apu = apu + String.Format("{0,4}", kr) + "."
        Next kr
        ' The leading spaces grow as the name column widens beyond 18, which keeps the round
        ' labels above the round columns.
        otsikkoryhma = Space(tulosteenLeveys - 18) + apu + "    P Selo"

        For i = 1 To pelaajaLkm
            ' SELONR in VERTAUS record i is the number of the player placed i-th; that player's
            ' own VERTAUS and PERUS records are then read.
            FileGet(11, VE, i)
            pelaajaNro = VE.SELONR
            FileGet(11, VE, pelaajaNro)
            FileGet(6, pe, pelaajaNro)
            ryhma = KIRJ(pe.RYHNRO)
            ' pisteet is taken here and selo just before the round loop, because that loop reads
            ' opponents into VE and overwrites these fields.
            pisteet = VE.TULOS
            ' ryhmanalku starts as a single space, so the first player always enters this block.
            If ryhmanalku <> ryhma Then
                ' vertailuTapa comes from the current round's VERTLAS: 1 prints a heading for each new
                ' RYHNRO group, above 1 prints the column heading once before the first player.
                If vertailuTapa = 1 Then
                    PrintLine(1, " ")
                    rivi = "  " + ryhma + "-ryhmä" + Space(27) + otsikkoryhma
                    PrintLine(1, rivi)
                End If
                If vertailuTapa > 1 And ryhmanalku = " " Then
                    rivi = Space(36) + otsikkoryhma
                    PrintLine(1, rivi)
                End If
                ryhmanalku = ryhma
            End If

            ' Row layout: the place 3 wide, the name padded with two spaces and cut to the column
            ' width, the club, U when UUDETS is above 0, then SELO 4 wide.
            rivi = String.Format("{0,3}", i) + " "
            apu = pe.NIMI + "  "
            rivi = rivi + Mid(apu, 1, tulosteenLeveys) + pe.SEURA + " "
            If VE.UUDETS > 0 Then
                apu = "U"
            Else
                apu = " "
            End If
            rivi = rivi + apu + String.Format("{0,4}", VE.SELO)
            selo = VE.USELO
            For j = 1 To kierrosLaskuri
                luku1 = 1000 * j
                ' Round j of this player is TULOS record 1000*j plus the player number, so round 2
                ' of player 17 is record 2017.
                FileGet(8, tu, luku1 + pelaajaNro)
                tulos0 = " "
                tulos1 = " "
                apu = " "
                ' Colour 1 prints v and colour 2 prints m, but a round without an opponent prints
                ' blanks whatever its colour.
                If tu.VARI = 0 Then apu = "  "
                If tu.VARI = 1 Then apu = " v"
                If tu.VARI = 2 Then apu = " m"
                If tu.VASTUS = 0 Then apu = "  "
                ' TeePisteet turns the stored result into the text tulos0, which is the only one
                ' of its outputs this row uses.
                Call TeePisteet(tu.TULOS, tu.TYYPPI, tu.VASTUS, tulos0, tulos1, tulos, kokotulos, tulos3, aste)

                ' The opponent is shown by final place, taken from PALKNR of the opponent's
                ' VERTAUS record, or 0 when there was no opponent.
                If tu.VASTUS > 0 Then
                    FileGet(11, VE, tu.VASTUS)
                    vastustajanSija = VE.PALKNR
                Else
                    vastustajanSija = 0
                End If

                ' The place width, 3 or 2, follows the same 99-player split as the header labels.
                If pelaajaLkm > 99 Then rivi = rivi + apu + tulos0 + String.Format("{0,3}", vastustajanSija)
                If pelaajaLkm < 100 Then rivi = rivi + apu + tulos0 + String.Format("{0,2}", vastustajanSija)

            Next j

            ' Points take 5 columns with one decimal, so 4.5 prints as "  4.5", and the rating
            ' follows 5 wide.
            rivi = rivi + String.Format("{0,5:0.0}", pisteet)
            rivi = rivi + String.Format("{0,5}", selo)
            PrintLine(1, rivi)

        Next i
        FileClose(1)
        FileClose(6)
        FileClose(8)
        FileClose(10)
        FileClose(11)

        ' TeeNettiTiedosto runs only after all five files are closed.
        Call TeeNettiTiedosto()

        ' tiedPolku is pointed back at the results file, since earlier steps left it on KILPAILU,
        ' before Tulostus is closed and shown again.
        tiedPolku = hakemisto + "\" + "LOPPUTUL." + tunnus
        Tulostus.Close()
        Tulostus.Show()

    End Sub


    Private Sub KorjauksetToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles KorjauksetToolStripMenuItem.Click
        ' Opening this menu clears the hint in Label1, but only once a round exists.
        If kierrosLaskuri > 0 Then

            Label1.Text = ""
        End If
    End Sub

    Private Sub LopputuloksetToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles LopputuloksetToolStripMenuItem.Click
        Label1.Text = ""
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click

        Me.Close()

    End Sub

    ''' <summary>
    ''' One dialog field serves both copy handlers, and each creates a fresh instance before showing
    ''' it.
    ''' </summary>
    Private folderBrowserDialog1 As FolderBrowserDialog

    Private Sub VientiMuistitikulleToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles VientiMuistitikulleToolStripMenuItem.Click
        Dim kohde As String
        Dim lkm As Integer = 0

        folderBrowserDialog1 = New FolderBrowserDialog()
        ' Peruutus ei muuta mitään
        If folderBrowserDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
        kohde = folderBrowserDialog1.SelectedPath
        ' Every file in hakemisto with the tunnus extension is copied, replacing same-named files
        ' in the target, and the count is reported.
        For Each tiedosto As String In Directory.GetFiles(hakemisto, "*." + tunnus)
            File.Copy(tiedosto, Path.Combine(kohde, Path.GetFileName(tiedosto)), True)
            lkm = lkm + 1
        Next
        MsgBox("Turnauksen " + tunnus + " tiedostoja on kopioitu " + CStr(lkm) + " kpl hakemistoon" + vbCrLf + kohde)
    End Sub

    Private Sub HakuMuistitikultaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles HakuMuistitikultaToolStripMenuItem.Click
        Dim lahde As String
        Dim tiedostot() As String

        folderBrowserDialog1 = New FolderBrowserDialog()
        If folderBrowserDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
        lahde = folderBrowserDialog1.SelectedPath
        ' Only files with this tournament's extension are taken, and finding none ends the handler
        ' with a message.
        tiedostot = Directory.GetFiles(lahde, "*." + tunnus)
        If tiedostot.Length = 0 Then
            MsgBox("Hakemistosta " + lahde + vbCrLf + "ei löydy turnauksen " + tunnus + " tiedostoja")
            Exit Sub
        End If
        ' Replacing the tournament's files needs an explicit Yes, and the default button is No.
        If MsgBox("Turnauksen " + tunnus + " tiedostot hakemistossa " + hakemisto + vbCrLf +
                  "korvataan hakemiston " + lahde + " tiedostoilla." + vbCrLf + "Haluatko jatkaa?",
                  MsgBoxStyle.YesNo + MsgBoxStyle.Critical + MsgBoxStyle.DefaultButton2, "Varoitus") <> MsgBoxResult.Yes Then Exit Sub
        For Each tiedosto As String In tiedostot
            File.Copy(tiedosto, Path.Combine(hakemisto, Path.GetFileName(tiedosto)), True)
        Next
        MsgBox("Turnauksen " + tunnus + " tiedostot on haettu hakemistosta" + vbCrLf + lahde)
        ' Turnauksen tila luetaan uudestaan haetuista tiedostoista
        Form4_load(sender, e)
    End Sub


    Private Sub ViimeisenKierroksenParienMitätöintiToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ViimeisenKierroksenParienMitätöintiToolStripMenuItem.Click

        ' Round 1 is not cancelled here; the user is pointed to the restart in the basic
        ' functions.
        If kierrosLaskuri = 1 Then
            MsgBox("Jos haluat päästä tekemään ensimmäiseen kierrokseen" + vbCrLf +
                   "liittyviä pelaajamuutoksia, siirry osioon Perustoiminnot" + vbCrLf +
                   "ja siellä valikon Ilmoittautuminen... kohtaan" + vbCrLf +
                   "Turnauksen uusi aloitus")
            Exit Sub
        End If

        DialogResult = MsgBox("Mitätöidääänkö kierroksen " + CStr(kierrosLaskuri) + " tiedot?" + vbCrLf +
                   vbCrLf +
                   "Turnaus palautetaan kierrosta " + CStr(kierrosLaskuri) + " edeltäneeseen tilanteeseen," + vbCrLf +
                   "jolloin muutokset kierrosta " + CStr(kierrosLaskuri) + " varten ovat mahdollisia.",
                                    MsgBoxStyle.YesNo + MsgBoxStyle.Critical + MsgBoxStyle.DefaultButton2,
                                    "Varoitus")

        If (DialogResult = DialogResult.Yes) Then
            Dim i As Integer
            tiedPolku = hakemisto + "\" + "TULOS." + tunnus
            FileOpen(8, tiedPolku, OpenMode.Random, , , Len(tu))
            ' Each player's record for the round gets the values the add-round handler writes into
            ' new rounds: type 1, no colour, no opponent and result -10.
            For i = 1 To pelaajaLkm
                FileGet(8, tu, 1000 * kierrosLaskuri + i)
                tu.TYYPPI = 1
                tu.VARI = 0
                tu.VASTUS = 0
                tu.TULOS = -10
                FilePut(8, tu, 1000 * kierrosLaskuri + i)
            Next i
            FileClose(8)
            ' With one round fewer played, the load handler's condition for adding a round no
            ' longer holds.
            LisataanKilpailuunUusiKierrosToolStripMenuItem.Enabled = False


            tiedPolku = hakemisto + "\" + "KILPAILU." + tunnus
            FileOpen(10, tiedPolku, OpenMode.Random, , , Len(ki))
            ' The cancelled round's own record has its counts and VERTLAS cleared.
            FileGet(10, ki, kierrosLaskuri)
            ki.VARAP = 0
            ki.LKM = 0
            ki.AKTIIVIT = 0
            ki.LASKU = 0
            ki.VERTLAS = 0
            FilePut(10, ki, kierrosLaskuri)
            ' Record 20 then gets the reduced KR and a zero VERTLAS, so the standings stay blocked
            ' until the comparison list is run again; cancelling round 4 leaves KR 3.
            kierrosLaskuri = kierrosLaskuri - 1
            If kierrosLaskuri >= 0 Then
                FileGet(10, ki, 20)
                ki.KR = kierrosLaskuri
                ki.LKM = pelaajaLkm
                ki.AKTIIVIT = 0
                ki.LASKU = 0
                ki.KPLKM = 0
                ki.VERTLAS = 0
                FilePut(10, ki, 20)
                FileClose(10)
            End If

            ' The message adds 1 back so that it names the cancelled round.
            MsgBox("Kierroksen " + CStr(kierrosLaskuri + 1) + " tiedot on mitätöity")
            ' Form3's round label shows the reduced count before TeeTilannetaulukko runs.
            Form3.Label1.Text = "Kierros " + CStr(kierrosLaskuri)

            Call TeeTilannetaulukko()
        Else
            MsgBox("Kierroksen " + CStr(kierrosLaskuri) + " tiedot on jätetty ennalleen")
        End If

    End Sub

    Private Sub LisataanKilpailuunUusiKierrosToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles LisataanKilpailuunUusiKierrosToolStripMenuItem.Click
        Dim tied As String
        Dim ykier, prkm As Integer


        ' All three files are rebuilt into APU copies and swapped in only at the end, so the
        ' originals stay whole until every copy is written and closed.
        tied = hakemisto + "\" + "APUTULOS." + tunnus
        FileOpen(18, tied, OpenMode.Random, , , Len(tu))

        tiedPolku = hakemisto + "\" + "TULOS." + tunnus
        FileOpen(8, tiedPolku, OpenMode.Random, , , Len(tu))

        ' At most 15 rounds are allowed: raising 15 to 16 is undone back to 15, and both open
        ' files are closed.
        kierrosMaara = kierrosMaara + 1
        If kierrosMaara > 15 Then
            MsgBox("Kilpailun kierrosmäärä on enintään 15 ")
            FileClose(8)
            FileClose(18)
            kierrosMaara = kierrosMaara - 1
            Exit Sub
        End If

        For ykier = 1 To kierrosMaara
            ' Each round block carries pelaajaLkm + 11 records, 11 more than there are players.
            For prkm = 1 To pelaajaLkm + 11
                FileGet(8, tu, 1000 * ykier + prkm)
                FilePut(18, tu, 1000 * ykier + prkm)
            Next

            ' Blank records go to block 1000*(kierrosMaara+1) with KR set to the new kierrosMaara
            ' and are written again on each pass; any fields not set keep what was last read.
            For prkm = 1 To pelaajaLkm + 11
                tu.KR = kierrosMaara
                tu.TYYPPI = 1
                tu.VARI = 0
                tu.VASTUS = 0
                tu.TULOS = -10
                tu.SELO = 0
                FilePut(18, tu, 1000 * (kierrosMaara + 1) + prkm)
            Next

        Next

        FileClose(8)
        FileClose(18)

        'paritiedosto apuun
        tied = hakemisto + "\" + "APUPARIT." + tunnus
        FileOpen(19, tied, OpenMode.Random, , , Len(pa))

        tiedPolku = hakemisto + "\" + "PARIT." + tunnus
        FileOpen(9, tiedPolku, OpenMode.Random, , , Len(pa))

        For ykier = 1 To kierrosMaara
            ' Each pair block holds (pelaajaLkm + 10)/2 + 1 records, which is 21 for 30 players.
            For prkm = 1 To (pelaajaLkm + 10) / 2 + 1
                FileGet(9, pa, 1000 * ykier + prkm)
                FilePut(19, pa, 1000 * ykier + prkm)
            Next

        Next

        ' The new pair block gets round and pair numbers, while its other fields keep the values
        ' of the last copied pair.
        For prkm = 1 To (pelaajaLkm + 10) / 2 + 1
            pa.KIERROS = kierrosMaara + 1
            pa.NRO = prkm
            FilePut(19, pa, 1000 * (kierrosMaara + 1) + prkm)
        Next

        FileClose(9)
        FileClose(19)


        ' kilpailu tiedoston ylimääräisten korjausten poisto ja uuteen kierrosmäärään sovitus
        tied = hakemisto + "\" + "APUKILPAILU." + tunnus
        FileOpen(20, tied, OpenMode.Random, , , Len(ki))

        tiedPolku = hakemisto + "\" + "KILPAILU." + tunnus
        FileOpen(10, tiedPolku, OpenMode.Random, , , Len(ki))

        ' kaikki kierrokset paitsi viimeisin
        For ykier = 1 To kierrosMaara - 1
            ' Round records 1 to kierrosMaara-1 are copied with KIERM set to the new total;
            ' raising 9 to 10 copies records 1 to 9, and later records are not carried over.
            FileGet(10, ki, ykier)
            ki.KIERM = kierrosMaara
            FilePut(20, ki, ykier)
        Next
        'viimeisin kierros
        ki.KR = kierrosMaara
        ki.VARAP = 0
        ki.LKM = pelaajaLkm
        ki.AKTIIVIT = 0
        ki.LASKU = 0
        ki.VERTLAS = 0
        ' After the loop ykier equals kierrosMaara, so this writes the new round's record (record
        ' 10 in the example), built from the last copied round with KR set and its counts cleared.
        FilePut(20, ki, ykier)

        'Perustiedot
        FileGet(10, ki, 20)
        ' Record 20 is copied last with the same new KIERM.
        ki.KIERM = kierrosMaara
        FilePut(20, ki, 20)
        FileClose(10)
        FileClose(20)

        tiedPolku = hakemisto + "\" + "KILPAILU." + tunnus
        ' Each original is deleted and its helper file renamed into its place: KILPAILU first,
        ' then PARIT and TULOS.
        Kill(tiedPolku)
        tied = hakemisto + "\" + "APUKILPAILU." + tunnus
        Rename(tied, tiedPolku)
        'uudet parit talteen
        tiedPolku = hakemisto + "\" + "PARIT." + tunnus
        Kill(tiedPolku)
        tied = hakemisto + "\" + "APUPARIT." + tunnus
        Rename(tied, tiedPolku)
        'uusitulos talteen
        tiedPolku = hakemisto + "\" + "TULOS." + tunnus
        Kill(tiedPolku)
        tied = hakemisto + "\" + "APUTULOS." + tunnus
        Rename(tied, tiedPolku)

        MsgBox("Kilpailuun on lisäätty kierros " + CStr(kierrosMaara))

        ' The item stays off now that kierrosMaara exceeds the rounds played, until a later load
        ' finds all rounds played.
        LisataanKilpailuunUusiKierrosToolStripMenuItem.Enabled = False

    End Sub

End Class
