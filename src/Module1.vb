Imports System.IO
Imports System.Drawing.Printing

''' <summary>
''' Yhteiset muuttujat, tietueet ja aliohjelmat, joita kaikki lomakkeet käyttävät.
''' </summary>
Public Module Module1

    ' KILPAILU-tiedoston tietue (tiedostonumero 10): tietue 20 otsikko, 1..KIERM kierrokset
    Public Structure TYP10
        ''' <summary>
        ''' Fixed-length strings and Integer fields give every record the same size, which
        ''' random-access FileGet and FilePut need with Len(ki) as the record length.
        ''' </summary>
        <VBFixedString(3)> Public TUNNUS As String
        <VBFixedString(50)> Public KILPNIMI As String
        Public KIERM As Integer
        Public KR As Integer
        Public LKM As Integer
        Public AKTIIVIT As Integer
        Public KPLKM As Integer
        Public LASKU As Integer
        Public KERROIN As Integer
        Public TAPA As Integer
        Public VERTLAS As Integer
        Public VARAP As Integer
    End Structure

    ' PERUS-tiedoston tietue (6): tietue n = pelaaja n
    Public Structure TYP6
        Public NRO As Integer
        <VBFixedString(25)> Public NIMI As String
        <VBFixedString(8)> Public SEURA As String
        Public SELO As Integer
        Public LKM As Integer
        Public RYHNRO As Integer
    End Structure

    ' TULOS-tiedoston tietue (8): tietue 1000 * kierros + pelaaja
    Public Structure TYP8
        ''' <summary>
        ''' TULOS holds the result code read by TeePisteet: 10, 5 and 0 for games played on the
        ''' board, and negative codes for byes and unplayed games.
        ''' </summary>
        Public KR As Integer
        Public TYYPPI As Integer
        Public VARI As Integer
        Public VASTUS As Integer
        Public TULOS As Integer
        Public SELO As Integer
    End Structure

    ' PARIT-tiedoston tietue (9): tietue 1000 * kierros + parin numero
    Public Structure TYP9
        Public KIERROS As Integer
        Public NRO As Integer
        ''' <summary>
        ''' VALKEA and MUSTA hold player numbers, and 0 marks an empty pair slot.
        ''' </summary>
        Public VALKEA As Integer
        Public MUSTA As Integer
    End Structure

    ' VERTAUS-tiedoston tietue (11)
    Public Structure TYP11
        Public SELONR As Integer
        Public TULOS As Single
        Public SELO As Integer
        Public USELO As Integer
        Public UUDETS As Integer
        Public PALKNR As Integer
    End Structure

    ''' <summary>
    ''' These shared records are the buffers that the shown FileGet and FilePut calls read into, so
    ''' each read overwrites whatever another routine left in them.
    ''' </summary>
    Public ki As TYP10
    Public pe As TYP6
    Public tu As TYP8
    Public pa As TYP9
    Public VE As TYP11

    Public hakemisto, tunnus, otsikko, tiedPolku, kiermax, ohjelmaHakemisto As String
    Public stringToPrint, seloListaOts, Form6Param, Form7Param As String
    Public kierrosMaara, kierrosLaskuri, pelaajaLkm, aktiiviLkm, KP, Form8Param, seloKerroin, TAPA As Integer
    Public testaus, parienVariEhto, tilannePaivitetty As Boolean
    ' Pelaajanumerot jäävät alle 1000:n (tietue 1000 * kierros + pelaaja)
    Public pelaajaList(999) As String
    Public seloList() As String = {}
    Public KPARIT(,) As Integer
    Public PrintPageSettings1 As PageSettings

    ' Käytettyjen turnaushakemistojen luettelo ohjelman hakemistossa, viimeisin viimeisenä
    Private Const HAKEMISTOLISTA As String = "\hakemistot.txt"

    Public Sub EtsiKayttoHakemisto()
        ' The last non-blank line of the list wins, and TalletaKayttoHakemisto's ordering makes
        ' that the most recently used directory; without a list, hakemisto stays empty.
        ohjelmaHakemisto = My.Application.Info.DirectoryPath
        hakemisto = ""
        If File.Exists(ohjelmaHakemisto & HAKEMISTOLISTA) Then
            FileOpen(1, ohjelmaHakemisto & HAKEMISTOLISTA, OpenMode.Input)
            Do While Not EOF(1)
                Dim rivi As String = LineInput(1)
                If rivi.Trim <> "" Then hakemisto = rivi.Trim
            Loop
            FileClose(1)
        End If
    End Sub

    Public Sub TalletaKayttoHakemisto()
        Dim rivit As New List(Of String)
        Dim lista As String = ohjelmaHakemisto & HAKEMISTOLISTA
        If File.Exists(lista) Then
            FileOpen(1, lista, OpenMode.Input)
            Do While Not EOF(1)
                Dim rivi As String = LineInput(1).Trim
                ' The current directory is dropped from the old lines and appended last, so it
                ' appears only once and becomes the line that EtsiKayttoHakemisto picks.
                If rivi <> "" And rivi <> hakemisto Then rivit.Add(rivi)
            Loop
            FileClose(1)
        End If
        rivit.Add(hakemisto)
        FileOpen(1, lista, OpenMode.Output)
        For Each rivi As String In rivit
            PrintLine(1, rivi)
        Next
        FileClose(1)
    End Sub

    Public Sub TulostusMarginaalit()
        ' Marginaalit sadasosatuumina
        PrintPageSettings1 = New PageSettings()
        ' Margins are given in the order left, right, top, bottom.
        PrintPageSettings1.Margins = New Margins(60, 40, 50, 50)
    End Sub

    Public Sub AlustaTYP10()
        ki = New TYP10
        ki.TUNNUS = ""
        ki.KILPNIMI = ""
        ' A new header starts with factor 100 for the rating formula in SelojenLaskenta and with
        ' TAPA 1, which TeePisteet scores in tenths rather than 3-1-0.
        ki.KERROIN = 100
        ki.TAPA = 1
    End Sub

    ''' <summary>Ryhmän kirjain: 1 = A, 2 = B ...</summary>
    Public Function KIRJ(n As Integer) As String
        Return Chr(Asc("A") + n - 1)
    End Function

    Public Sub LuePelaajat()
        ' The count is reset so that repeated calls rebuild the list instead of appending to it;
        ' blank lines are skipped and take no player slot.
        pelaajaLkm = 0
        tiedPolku = hakemisto & "\PELAAJAT." & tunnus
        If Not File.Exists(tiedPolku) Then Exit Sub
        FileOpen(1, tiedPolku, OpenMode.Input)
        Do While Not EOF(1)
            Dim rivi As String = LineInput(1)
            If rivi.Trim <> "" Then
                pelaajaList(pelaajaLkm) = rivi
                pelaajaLkm = pelaajaLkm + 1
            End If
        Loop
        FileClose(1)
    End Sub

    ''' <summary>Onko pelaaja jo pelaajaList-taulukossa: sama nimi ja seura (33 ensimmäistä merkkiä).</summary>
    Public Function PelaajaJoListalla(rivi As String) As Boolean
        For jnx As Integer = 0 To pelaajaLkm - 1
            ' Every row in pelaajaList must be at least 33 characters long, or Substring throws.
            If rivi.Substring(0, 33) = pelaajaList(jnx).Substring(0, 33) Then Return True
        Next jnx
        Return False
    End Function

    Public Sub SelolistanTiedot()
        Dim rivit As New List(Of String)
        Dim polku As String = hakemisto & "\selolist.txt"
        seloListaOts = ""
        If File.Exists(polku) Then
            FileOpen(1, polku, OpenMode.Input)
            Do While Not EOF(1)
                rivit.Add(LineInput(1))
            Loop
            FileClose(1)
            ' The first line is kept as the header in seloListaOts, but it also stays as element 0
            ' of seloList.
            If rivit.Count > 0 Then seloListaOts = rivit(0)
        End If
        seloList = rivit.ToArray
    End Sub

    ' TiedostojenAlustus asettaa tämän, kun tiedostot tehtiin juuri uudestaan; vain silloin
    ' TeeSeloRajat antaa pelaajille ensimmäiset ryhmät.
    Private tiedostotUusia As Boolean

    Public Sub TiedostojenAlustus(ByRef alustettuTiedostot As Boolean)
        Dim i, r, n As Integer

        alustettuTiedostot = False
        tiedostotUusia = False
        ' An existing PERUS file blocks setup, so player numbers stay fixed once they are
        ' assigned.
        If File.Exists(hakemisto & "\PERUS." & tunnus) Then
            MsgBox("Turnauksen tiedostot on jo muodostettu." & vbCrLf &
                   "Turnauksen uusi aloitus sallii niiden muodostamisen uudestaan.")
            Exit Sub
        End If
        LuePelaajat()
        n = pelaajaLkm
        If n = 0 Then
            MsgBox("Turnaukseen ei ole vielä ilmoittautunut pelaajia")
            Exit Sub
        End If
        ' Pelaajanumerot lähtöselon mukaan, vahvin ensin (tasatilanteessa ilmoittautumisjärjestys)
        Dim jarjestys As List(Of Integer) = Enumerable.Range(0, n).OrderByDescending(
            Function(k) CInt(Val(pelaajaList(k).Substring(34, 4)))).ToList()
        ' selo(i) keeps the starting rating of each new player number so the round 1 records can
        ' be filled below; index 0 is unused.
        Dim selo(n) As Integer

        ' Uusi aloitus: aiemmat kierrokset, parit ja tulokset eivät jää voimaan
        For Each nimi As String In {"TULOS", "PARIT", "VERTAUS", "TULOKSET"}
            ' Old result, pairing, comparison and standings files are deleted, so no record from
            ' an earlier start survives under the new player numbers.
            If File.Exists(hakemisto & "\" & nimi & "." & tunnus) Then File.Delete(hakemisto & "\" & nimi & "." & tunnus)
        Next

        tiedPolku = hakemisto & "\PERUS." & tunnus
        FileOpen(6, tiedPolku, OpenMode.Random, , , Len(pe))
        For i = 1 To n
            ' Player number i is the i-th strongest registrant; columns 35-38 of the row give the
            ' rating and columns 39-44 the games count, in the layout that Kysellen writes.
            Dim rivi As String = pelaajaList(jarjestys(i - 1))
            pe.NRO = i
            pe.NIMI = rivi.Substring(0, 25).Trim
            pe.SEURA = rivi.Substring(25, 8).Trim
            pe.SELO = CInt(Val(rivi.Substring(34, 4)))
            pe.LKM = CInt(Val(rivi.Substring(38, 6)))
            ' Everyone starts in group 1, and TeeSeloRajat splits them afterwards.
            pe.RYHNRO = 1
            selo(i) = pe.SELO
            FilePut(6, pe, i)
        Next i
        FileClose(6)

        tiedPolku = hakemisto & "\KILPAILU." & tunnus
        FileOpen(10, tiedPolku, OpenMode.Random, , , Len(ki))
        ' The header is read first so that the name, round count, factor and scoring method
        ' already stored there survive; only the counters are reset.
        FileGet(10, ki, 20)
        kierrosMaara = ki.KIERM
        ki.KR = 0 : ki.LKM = n : ki.AKTIIVIT = 0 : ki.LASKU = 0 : ki.KPLKM = 0 : ki.VERTLAS = 0 : ki.VARAP = 0
        FilePut(10, ki, 20)
        For r = 1 To kierrosMaara
            ki.KR = r
            ' Each round record starts as a copy of the header with its own round number in KR.
            FilePut(10, ki, r)
        Next r
        FileClose(10)

        ' TULOS ja PARIT: kierrokset 1..KIERM+2, jotta lisättävä kierros KIERM+1 on kokonaan
        ' tiedostoissa, vaikka myöhään tulleet pelaajat ovat kasvattaneet pelaajaLkm:n
        tiedPolku = hakemisto & "\TULOS." & tunnus
        FileOpen(8, tiedPolku, OpenMode.Random, , , Len(tu))
        For r = 1 To kierrosMaara + 2
            ' Records are numbered 1000 * round + player, so player 7 in round 3 is record 3007;
            ' the n + 11 slots leave room for players added later, and TULOS -10 scores as nothing
            ' in TeePisteet.
            For i = 1 To n + 11
                tu.KR = r : tu.TYYPPI = 1 : tu.VARI = 0 : tu.VASTUS = 0 : tu.TULOS = -10 : tu.SELO = 0
                ' Only round 1 gets starting ratings here; later rounds receive theirs from
                ' SelojenLaskenta.
                If r = 1 And i <= n Then tu.SELO = selo(i)
                FilePut(8, tu, 1000 * r + i)
            Next i
        Next r
        FileClose(8)

        tiedPolku = hakemisto & "\PARIT." & tunnus
        FileOpen(9, tiedPolku, OpenMode.Random, , , Len(pa))
        For r = 1 To kierrosMaara + 2
            ' With n = 16 players, each round gets (16 + 10) / 2 + 1 = 14 empty pair records.
            For i = 1 To (n + 10) / 2 + 1
                pa.KIERROS = r : pa.NRO = i : pa.VALKEA = 0 : pa.MUSTA = 0
                FilePut(9, pa, 1000 * r + i)
            Next i
        Next r
        FileClose(9)

        pelaajaLkm = n
        kierrosLaskuri = 0
        alustettuTiedostot = True
        tiedostotUusia = True
    End Sub

    ''' <summary>Juuri muodostetun turnauksen ensimmäiset ryhmät: noin kymmenen pelaajaa ryhmään.</summary>
    Public Sub TeeSeloRajat()
        ' The flag is cleared at once, so a second call after the same setup does nothing.
        If Not tiedostotUusia Then Exit Sub
        tiedostotUusia = False
        ' There is about one group per ten players: 23 players give ir = 28 \ 10 = 2, with last
        ' numbers 23 \ 2 = 11 and 46 \ 2 = 23; up to 14 players give a single group.
        Dim ir As Integer = Math.Max(1, (pelaajaLkm + 5) \ 10)
        Dim ryhma(ir - 1) As Integer
        For k As Integer = 0 To ir - 1
            ryhma(k) = (k + 1) * pelaajaLkm \ ir
        Next k
        MuodostaRyhmat(ir, ryhma)
    End Sub

    ''' <summary>ryhma(k) on ryhmän k + 1 viimeinen pelaajanumero.</summary>
    Public Sub MuodostaRyhmat(ir As Integer, ryhma() As Integer)
        Dim k As Integer = 0
        tiedPolku = hakemisto & "\PERUS." & tunnus
        FileOpen(6, tiedPolku, OpenMode.Random, , , Len(pe))
        For i As Integer = 1 To pelaajaLkm
            ' Players are numbered by falling rating, so advancing k while i passes the group's
            ' last number puts each player in the first group whose limit covers him, and the last
            ' group takes any rest.
            Do While k < ir - 1 And i > ryhma(k)
                k = k + 1
            Loop
            FileGet(6, pe, i)
            pe.RYHNRO = k + 1
            FilePut(6, pe, i)
        Next i
        FileClose(6)
    End Sub

    ''' <summary>
    ''' Parittaa kierroksen kierrosLaskuri muuttuvien selojen mukaan. VirheKoodi = True, kun parit
    ''' muodostettiin; False, jolloin mitään ei kirjoiteta.
    ''' </summary>
    Public Sub KierroksenParit(ByRef VirheKoodi As Boolean)
        Dim kr As Integer = kierrosLaskuri
        Dim n As Integer = pelaajaLkm
        Dim selo(n), valkeat(n), mustat(n), viimeVari(n), tarve(n) As Integer
        Dim tavanneet(n, n) As Boolean
        Dim mukana As New List(Of Integer)
        Dim varapSaaneet As New List(Of Integer)
        Dim vapaat As New List(Of Integer)
        Dim parit As List(Of Integer()) = Nothing
        Dim vanhaKP, varap, i, j As Integer

        VirheKoodi = False
        tiedPolku = hakemisto & "\KILPAILU." & tunnus
        FileOpen(10, tiedPolku, OpenMode.Random, , , Len(ki))
        ' Bye recipients from earlier rounds are gathered so that the same player is not given a
        ' second bye while someone else can take it.
        For j = 1 To kr - 1
            FileGet(10, ki, j)
            If ki.VARAP > 0 Then varapSaaneet.Add(ki.VARAP)
        Next j
        FileGet(10, ki, kr)
        ' The round's old pair count is kept so that surplus pair records from an earlier pairing
        ' of this round can be blanked.
        vanhaKP = ki.KPLKM
        FileClose(10)

        tiedPolku = hakemisto & "\TULOS." & tunnus
        FileOpen(8, tiedPolku, OpenMode.Random, , , Len(tu))
        For i = 1 To n
            For j = 1 To kr - 1
                ' Only rounds before kr build history: who met whom and how many whites and blacks
                ' each played, with viimeVari holding the colour of the latest of those games.
                FileGet(8, tu, 1000 * j + i)
                If tu.VASTUS > 0 Then
                    tavanneet(i, tu.VASTUS) = True
                    If tu.VARI = 1 Then valkeat(i) = valkeat(i) + 1 : viimeVari(i) = 1
                    If tu.VARI = 2 Then mustat(i) = mustat(i) + 1 : viimeVari(i) = 2
                End If
            Next j
            ' The round's own record gives the rating used for ordering and whether the player is
            ' active (TYYPPI 1).
            FileGet(8, tu, 1000 * kr + i)
            selo(i) = tu.SELO
            If tu.TYYPPI = 1 Then mukana.Add(i)
            ' Värin tarve: 1 valkea, 2 musta, 0 ei tarvetta
            If mustat(i) > valkeat(i) Then
                tarve(i) = 1
            ElseIf valkeat(i) > mustat(i) Then
                tarve(i) = 2
            ElseIf viimeVari(i) > 0 Then
                ' Equal colour counts fall back to alternation: a player who last played black
                ' needs white (3 - 2 = 1), and a player with no games keeps 0.
                tarve(i) = 3 - viimeVari(i)
            End If
        Next i
        FileClose(8)

        ' Active players are sorted by rating, highest first, with the player number breaking
        ' ties.
        mukana = mukana.OrderByDescending(Function(p) selo(p)).ThenBy(Function(p) p).ToList()
        aktiiviLkm = mukana.Count
        ' Vapaakierros parittomalla määrällä heikoimmalle, joka ei ole sitä vielä saanut
        If aktiiviLkm Mod 2 = 1 Then
            ' For an odd count, bye candidates run from the weakest upwards and skip earlier bye
            ' recipients unless everyone has had one; an even count tries only 0, which means no
            ' bye.
            vapaat = Enumerable.Reverse(mukana).Where(Function(p) Not varapSaaneet.Contains(p)).ToList()
            If vapaat.Count = 0 Then vapaat = Enumerable.Reverse(mukana).ToList()
        Else
            vapaat.Add(0)
        End If
        ' Väriehto on voimassa, jos sen kanssa löytyy jokin paritus
        For Each varap In vapaat
            ' With the colour rule on, each bye candidate is tried first with colour needs
            ' enforced and then without; the first success ends both loops, and if none succeeds
            ' nothing is written.
            For Each varEhto As Boolean In If(parienVariEhto, {True, False}, {False})
                parit = New List(Of Integer())
                If Parita(mukana.Where(Function(p) p <> varap).ToList(), tavanneet, tarve, varEhto, parit) Then Exit For
                parit = Nothing
            Next
            If parit IsNot Nothing Then Exit For
        Next
        If parit Is Nothing OrElse parit.Count = 0 Then Exit Sub

        ' Valkean saa vahvempi väriperuste: enemmän mustia, sitten musta viimeksi, sitten korkeampi selo
        For Each pari As Integer() In parit
            Dim a As Integer = pari(0), b As Integer = pari(1)
            ' pari(0) is the higher-rated player because Parita takes the first of the sorted
            ' list; he moves to black when his opponent has the larger black surplus, e.g. a with
            ' 2 whites and 1 black against b with 1 of each gives 0 > -1, so b gets white.
            If mustat(b) - valkeat(b) > mustat(a) - valkeat(a) Or
               (mustat(b) - valkeat(b) = mustat(a) - valkeat(a) And viimeVari(b) = 2 And viimeVari(a) <> 2) Then
                pari(0) = b : pari(1) = a
            End If
        Next
        KP = parit.Count

        tiedPolku = hakemisto & "\TULOS." & tunnus
        FileOpen(8, tiedPolku, OpenMode.Random, , , Len(tu))
        ' Kierroksen aiemman parituksen tiedot pois
        For i = 1 To n
            FileGet(8, tu, 1000 * kr + i)
            If tu.TYYPPI = 1 Then
                tu.VARI = 0 : tu.VASTUS = 0 : tu.TULOS = -10
                FilePut(8, tu, 1000 * kr + i)
            End If
        Next i
        For Each pari As Integer() In parit
            For j = 0 To 1
                FileGet(8, tu, 1000 * kr + pari(j))
                tu.VASTUS = pari(1 - j)
                ' Colour is stored as 1 for white and 2 for black, which matches the colour
                ' counting at the top.
                tu.VARI = j + 1
                tu.TULOS = -10
                FilePut(8, tu, 1000 * kr + pari(j))
            Next j
        Next
        If varap > 0 Then
            FileGet(8, tu, 1000 * kr + varap)
            ' The bye is stored as result -1, which TeePisteet scores as a full point, or as 3
            ' under 3-1-0.
            tu.TULOS = -1
            FilePut(8, tu, 1000 * kr + varap)
        End If
        FileClose(8)

        tiedPolku = hakemisto & "\PARIT." & tunnus
        FileOpen(9, tiedPolku, OpenMode.Random, , , Len(pa))
        ' Writing up to the larger of the new and old pair counts blanks leftover pairs; for
        ' example, 8 old pairs and 7 new ones leave record 8 zeroed.
        For j = 1 To Math.Max(KP, vanhaKP)
            pa.KIERROS = kr : pa.NRO = j : pa.VALKEA = 0 : pa.MUSTA = 0
            If j <= KP Then pa.VALKEA = parit(j - 1)(0) : pa.MUSTA = parit(j - 1)(1)
            FilePut(9, pa, 1000 * kr + j)
        Next j
        FileClose(9)

        tiedPolku = hakemisto & "\KILPAILU." & tunnus
        FileOpen(10, tiedPolku, OpenMode.Random, , , Len(ki))
        FileGet(10, ki, kr)
        ki.KPLKM = KP
        ki.VARAP = varap
        FilePut(10, ki, kr)
        FileClose(10)
        VirheKoodi = True
    End Sub

    ' Paritetaan vapaana olevista (selojärjestyksessä) ylin lähimmän kanssa, jota hän ei ole
    ' tavannut; jos loput eivät parittuisi, peräydytään seuraavaan vaihtoehtoon.
    Private Function Parita(vapaana As List(Of Integer), tavanneet(,) As Boolean, tarve() As Integer,
                            varEhto As Boolean, parit As List(Of Integer())) As Boolean
        ' An empty list means everyone is paired, which ends the recursion with success.
        If vapaana.Count = 0 Then Return True
        Dim p As Integer = vapaana(0)
        For k As Integer = 1 To vapaana.Count - 1
            Dim q As Integer = vapaana(k)
            ' The top player p is tried against each later player in rating order, skipping
            ' earlier opponents and, under the colour rule, partners who need the same colour as
            ' he does.
            If tavanneet(p, q) Then Continue For
            If varEhto And tarve(p) <> 0 And tarve(p) = tarve(q) Then Continue For
            Dim loput As New List(Of Integer)(vapaana)
            loput.RemoveAt(k)
            loput.RemoveAt(0)
            parit.Add({p, q})
            ' If the rest cannot be paired, the tentative pair is removed and the next partner is
            ' tried; returning False makes the caller undo its own pair in turn.
            If Parita(loput, tavanneet, tarve, varEhto, parit) Then Return True
            parit.RemoveAt(parit.Count - 1)
        Next k
        Return False
    End Function

    ''' <summary>Kierroksen kierrosLaskuri parit PARIT-tiedostosta KPARIT-taulukkoon (valkea, musta).</summary>
    Public Sub ParTyo1()
        Dim parLkm As Integer
        tiedPolku = hakemisto & "\KILPAILU." & tunnus
        FileOpen(10, tiedPolku, OpenMode.Random, , , Len(ki))
        FileGet(10, ki, kierrosLaskuri)
        parLkm = ki.KPLKM
        FileClose(10)
        ' KPARIT gets parLkm + 1 rows, and rows 0 to parLkm - 1 hold the white and black player
        ' numbers.
        ReDim KPARIT(parLkm, 1)
        tiedPolku = hakemisto & "\PARIT." & tunnus
        FileOpen(9, tiedPolku, OpenMode.Random, , , Len(pa))
        For j As Integer = 1 To parLkm
            FileGet(9, pa, 1000 * kierrosLaskuri + j)
            KPARIT(j - 1, 0) = pa.VALKEA
            KPARIT(j - 1, 1) = pa.MUSTA
        Next j
        FileClose(9)
    End Sub

    ''' <summary>
    ''' Uudet vahvuusluvut: kierrokselle kr + 1 lähtevä selo = kierroksen kr selo +
    ''' KERROIN * (tulos - odotus), odotus = 1 / (1 + 10^((vastustajan selo - oma selo) / 400)).
    ''' </summary>
    Public Sub SelojenLaskenta(kr As Integer)
        Dim kerroin, uusiSelo As Integer
        Dim selo(pelaajaLkm) As Integer
        Dim odotus As Double

        tiedPolku = hakemisto & "\KILPAILU." & tunnus
        FileOpen(10, tiedPolku, OpenMode.Random, , , Len(ki))
        FileGet(10, ki, 20)
        kerroin = ki.KERROIN
        FileClose(10)

        tiedPolku = hakemisto & "\TULOS." & tunnus
        FileOpen(8, tiedPolku, OpenMode.Random, , , Len(tu))
        For i As Integer = 1 To pelaajaLkm
            FileGet(8, tu, 1000 * kr + i)
            ' All ratings are read before any update, so each expectation uses the opponent's
            ' rating from the same round and not one already updated.
            selo(i) = tu.SELO
        Next i
        For i As Integer = 1 To pelaajaLkm
            FileGet(8, tu, 1000 * kr + i)
            uusiSelo = selo(i)
            ' Vain laudalla pelattu peli muuttaa seloa
            If tu.VASTUS > 0 And (tu.TULOS = 10 Or tu.TULOS = 5 Or tu.TULOS = 0) Then
                ' With factor 100, a 1600 player beating an 1800 player has expectation 1 / (1 +
                ' 10^(200/400)) ≈ 0.24, so the new rating is 1600 + Round(100 * 0.76) = 1676;
                ' TULOS 10, 5 and 0 become 1, 0.5 and 0.
                odotus = 1 / (1 + 10 ^ ((selo(tu.VASTUS) - selo(i)) / 400))
                uusiSelo = selo(i) + CInt(Math.Round(kerroin * (tu.TULOS / 10 - odotus)))
            End If
            ' Selo 0: pelaaja ei ollut vielä mukana (myöhemmin lisätty), hänen selonsa säilyy
            If selo(i) > 0 Then
                ' The result goes into the next round's record, so round kr + 1 starts from it;
                ' byes and unplayed games carry the rating over unchanged.
                FileGet(8, tu, 1000 * (kr + 1) + i)
                tu.SELO = uusiSelo
                FilePut(8, tu, 1000 * (kr + 1) + i)
            End If
        Next i
        FileClose(8)
    End Sub

    ''' <summary>
    ''' Purkaa TULOS-tietueen: tulos0 lopputulostaulukon merkki, tulos1 vastustajan merkki, tulos
    ''' kierroksen pisteet laskentatavan TAPA mukaan, kokotulos kymmenyksinä, tulos3 3-1-0-pisteinä,
    ''' aste 1 laudalla pelatusta pelistä. Ei avaa tiedostoja.
    ''' </summary>
    Public Sub TeePisteet(tulosKoodi As Integer, tyyppi As Integer, vastus As Integer, ByRef tulos0 As String,
                          ByRef tulos1 As String, ByRef tulos As Single, ByRef kokotulos As Integer,
                          ByRef tulos3 As Integer, ByRef aste As Integer)
        tulos0 = " " : tulos1 = " " : kokotulos = 0 : tulos3 = 0 : aste = 0
        If tyyppi = 2 Then
            ' keskeyttänyt ei saa pisteitä
        ElseIf tyyppi = 3 Or tulosKoodi = -3 Then
            tulos0 = "=" : tulos1 = "=" : kokotulos = 5 : tulos3 = 1
        ElseIf tulosKoodi = 10 Then
            tulos0 = "1" : tulos1 = "0" : kokotulos = 10 : tulos3 = 3 : aste = 1
        ElseIf tulosKoodi = 5 Then
            tulos0 = "½" : tulos1 = "½" : kokotulos = 5 : tulos3 = 1 : aste = 1
        ElseIf tulosKoodi = 0 Then
            tulos0 = "0" : tulos1 = "1" : aste = 1
        ElseIf tulosKoodi = -1 Then
            tulos0 = "+" : tulos1 = "-" : kokotulos = 10 : tulos3 = 3
        ElseIf tulosKoodi = -2 Then
            tulos0 = "-" : tulos1 = "+"
        ElseIf tulosKoodi = -4 Then
            tulos0 = "-" : tulos1 = "-"
        End If
        ' TAPA is the shared variable and not a parameter, so it must already hold the
        ' tournament's method; a win gives 3 when TAPA is -1 and 10 / 10 = 1.0 otherwise.
        If TAPA = -1 Then tulos = tulos3 Else tulos = kokotulos / 10
    End Sub

    ''' <summary>Pelaajan pisteet kierroksilta 1..kierrosLaskuri; kutsuja pitää TULOS-tiedoston auki numerolla 8.</summary>
    Public Function KierrostenPisteet(pelaaja As Integer) As Single
        Dim tulos0 As String = "", tulos1 As String = ""
        Dim tulos As Single
        Dim kokotulos, tulos3, aste As Integer
        For j As Integer = 1 To kierrosLaskuri
            FileGet(8, tu, 1000 * j + pelaaja)
            TeePisteet(tu.TULOS, tu.TYYPPI, tu.VASTUS, tulos0, tulos1, tulos, kokotulos, tulos3, aste)
            ' The function's own name accumulates the sum, which starts from 0.
            KierrostenPisteet = KierrostenPisteet + tulos
        Next j
    End Function

    ''' <summary>Tilannetaulukko TULOKSET kierroksen kierrosLaskuri jälkeen (AjantasTulos näyttää sen).</summary>
    Public Sub TeeTilannetaulukko()
        Dim n As Integer = pelaajaLkm
        Dim pisteet(n) As Single
        Dim selo(n), ryhma(n) As Integer
        Dim nimi(n), seura(n) As String
        Dim sija, edellinen As Integer

        tiedPolku = hakemisto & "\KILPAILU." & tunnus
        FileOpen(10, tiedPolku, OpenMode.Random, , , Len(ki))
        FileGet(10, ki, 20)
        ' TAPA is loaded from the header here so that KierrostenPisteet scores with the
        ' tournament's method.
        TAPA = ki.TAPA
        FileClose(10)
        tiedPolku = hakemisto & "\PERUS." & tunnus
        FileOpen(6, tiedPolku, OpenMode.Random, , , Len(pe))
        tiedPolku = hakemisto & "\TULOS." & tunnus
        FileOpen(8, tiedPolku, OpenMode.Random, , , Len(tu))
        For i As Integer = 1 To n
            FileGet(6, pe, i)
            ryhma(i) = pe.RYHNRO : nimi(i) = pe.NIMI : seura(i) = pe.SEURA
            pisteet(i) = KierrostenPisteet(i)
            ' The rating shown is the one stored for the next round, which SelojenLaskenta writes
            ' after round kierrosLaskuri.
            FileGet(8, tu, 1000 * (kierrosLaskuri + 1) + i)
            selo(i) = tu.SELO
        Next i
        FileClose(6)
        FileClose(8)

        ' Rows are grouped by group number, then sorted by points and then by rating, both
        ' descending.
        Dim jarjestys As List(Of Integer) = Enumerable.Range(1, n).OrderBy(Function(p) ryhma(p)).ThenByDescending(
            Function(p) pisteet(p)).ThenByDescending(Function(p) selo(p)).ToList()
        tiedPolku = hakemisto & "\TULOKSET." & tunnus
        FileOpen(1, tiedPolku, OpenMode.Output)
        PrintLine(1, Trim(otsikko) & "   Tilanne kierroksen " & kierrosLaskuri & " jälkeen ryhmittäin (pisteet, vahvuusluku)")
        PrintLine(1, "Ryhmä Sija Nimi                     Seura     Pisteet  Selo")
        PrintLine(1, "")
        edellinen = 0
        For Each p As Integer In jarjestys
            ' Place numbers restart at 1 in each group, with a blank line between groups.
            If edellinen > 0 And ryhma(p) <> edellinen Then
                PrintLine(1, " ")
                sija = 0
            End If
            edellinen = ryhma(p)
            sija = sija + 1
            ' Name and club are fixed-length fields of 25 and 8 characters, so the columns line up
            ' without extra padding.
            PrintLine(1, String.Format("  {0}  {1,4}. {2}{3} {4,7:0.0} {5,5}", KIRJ(ryhma(p)), sija, nimi(p), seura(p), pisteet(p), selo(p)))
        Next
        FileClose(1)
        tilannePaivitetty = True
    End Sub

    ''' <summary>Lopputulokset (LOPPUTUL) verkkosivuna turnauksen hakemistoon.</summary>
    Public Sub TeeNettiTiedosto()
        Dim rivit As New List(Of String)
        FileOpen(1, hakemisto & "\LOPPUTUL." & tunnus, OpenMode.Input)
        Do While Not EOF(1)
            ' Each line is HTML-encoded and the whole text placed in a pre block, so characters
            ' such as < or & show literally and the fixed-width columns keep their alignment.
            rivit.Add(System.Net.WebUtility.HtmlEncode(LineInput(1)))
        Loop
        FileClose(1)
        tiedPolku = hakemisto & "\LOPPUTUL_" & tunnus & ".htm"
        File.WriteAllText(tiedPolku, "<html><head><meta charset=""utf-8""><title>" &
                          System.Net.WebUtility.HtmlEncode(Trim(otsikko)) & "</title></head><body>" & vbCrLf &
                          "<h1>" & System.Net.WebUtility.HtmlEncode(Trim(otsikko)) & "</h1>" & vbCrLf &
                          "<pre>" & vbCrLf & String.Join(vbCrLf, rivit) & vbCrLf & "</pre>" & vbCrLf & "</body></html>" & vbCrLf)
    End Sub

End Module
