''' <summary>
''' Lets the user enter and save the results of the current round's pairings. On load it reads the
''' round's pair count from the competition file, copies the round's pairs from the pairs file into
''' korpar, and fills the grid with one row per pair: row number, both players with their clubs, and
''' the result stored for the white player. The result buttons and the combo box write a result
''' string into the selected row, and Button7 swaps the pair's colours. Button1 turns the grid
''' strings back into numeric codes and writes them per player. It also writes the pairs back, then
''' runs the rating calculation and the follow-up routines.
''' </summary>
Public Class TulostenKirjaus
    ''' <summary>
    ''' Zero-based grid row that the result buttons, the combo box and the colour swap act on. Row
    ''' entry and cell clicks set it, and loading resets it to 0 at the end.
    ''' </summary>
    Dim valittuRivi As Integer
    ''' <summary>
    ''' Result strings copied from the grid's third column when saving. It is sized KP+1, and
    ''' indices 0 to KP-1 are used.
    ''' </summary>
    Dim annetutTulokset() As String
    ''' <summary>
    ''' One row per pair: column 0 is the white player number, column 1 the black player number,
    ''' column 2 the pair number used to find the pair record when saving. Row i-1 holds pair i as
    ''' read at load, and Button7 may swap columns 0 and 1.
    ''' </summary>
    Dim korpar(,) As Integer

    Sub TulostenKirjaus_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim tulosrivitunniste, pelaajatunniste, uusitulos As String
        Dim nimijono, pelaaja1Jono, pelaaja2Jono As String
        Dim Pelaaja1, Pelaaja2 As Integer
        Dim SeKohta, SeKohta1, SeKohta2 As Integer

        ' The round handled is the round counter at load time, and the record numbers below
        ' combine it with pair or player numbers.
        Dim kierros As Integer = kierrosLaskuri
        '-----------------------------------------------------
        'Kokoonpanon ylläpitoon tarvittavien asetukset
        DataGridView1.Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right
        GroupBox1.Anchor = AnchorStyles.Top
        GroupBox2.Anchor = AnchorStyles.Bottom

        Label1.Text = otsikko + "   Kierroksen " & kierrosLaskuri & " parit"
        Label3.Text = ""


        'Luetaan tarvittavat tiedostot

        tiedPolku = hakemisto + "\TULOS." + tunnus
        ' Random-access files whose record length comes from the matching structure, so FileGet
        ' and FilePut address whole records by number.
        FileOpen(8, tiedPolku, OpenMode.Random, , , Len(tu))  'Tulostiedosto
        tiedPolku = hakemisto + "\PERUS." + tunnus
        FileOpen(6, tiedPolku, OpenMode.Random, , , Len(pe))  'Pelaajien perustiedot
        tiedPolku = hakemisto + "\KILPAILU." + tunnus
        FileOpen(10, tiedPolku, OpenMode.Random, , , Len(ki))  'Kilpailun tiedostotiedot
        ' The competition file has one record per round, read at the round number. Its KPLKM field
        ' gives KP, the number of pairs and of grid rows.
        FileGet(10, ki, kierros)
        KP = ki.KPLKM
        FileClose(10)

        '---------------------------------------------------
        'Lasketaan parien valkean värin pelaajille suurempi värivoima
        ParTyo1()

        '---------------------------------------------------
        'Kopioidaan parit korpar-tauluun
        ReDim korpar(KP, 2)
        tiedPolku = hakemisto + "\PARIT." + tunnus
        FileOpen(9, tiedPolku, OpenMode.Random, , , Len(pa))  'Varsinaiset parit
        For i = 1 To KP
            ' Pair records are numbered 1000 times the round plus the pair number. For example,
            ' round 3 pair 2 is record 3002, so each round has room for up to 999 pairs.
            FileGet(9, pa, 1000 * kierros + i)
            korpar(i - 1, 0) = pa.VALKEA
            korpar(i - 1, 1) = pa.MUSTA
            korpar(i - 1, 2) = pa.NRO
        Next
        FileClose(9)

        '----------------------------------------------------
        'Toteutetaan kierroksen parien esittäminen ruudulla  
        '----------------------------------------------------
        For j = 1 To KP
            ' The displayed players come from KPARIT, while korpar filled above is what Button7
            ' swaps and Button1 saves.
            Pelaaja1 = KPARIT(j - 1, 0)
            Pelaaja2 = KPARIT(j - 1, 1)

            '--------------------------------------------------------------------------------------------------------
            'Haetaan 1 pelaajan nimitiedot nimijonoon ja talletetaan näyttöä varten muuttujaan
            FileGet(6, pe, Pelaaja1)
            ' The name is padded with six spaces, the trimmed club is inserted so that it ends at
            ' the padded length, and the string is cut back to that length. With a 20-character
            ' name and club "ABC", the length is 26 and the club goes in at index 23. The first 26
            ' characters then keep the name, three spaces and the club. A club longer than six
            ' characters pushes the end of the name past the cut.
            nimijono = pe.NIMI + Space(6)
            SeKohta = Len(nimijono)
            pelaaja1Jono = Trim(pe.SEURA)
            SeKohta1 = Len(pelaaja1Jono)
            nimijono = nimijono.Insert(SeKohta - SeKohta1, pelaaja1Jono)
            pelaaja1Jono = nimijono.Substring(0, SeKohta)
            '--------------------------------------------------------------------------------------------------------
            'Haetaan 2 pelaajan nimitiedot nimijonoon ja talletetaan näyttöä varten muuttujaan
            FileGet(6, pe, Pelaaja2)
            ' The second player's text reuses SeKohta from the first player, so both halves of the
            ' row are cut to the same width.
            nimijono = pe.NIMI + Space(6)
            pelaaja2Jono = Trim(pe.SEURA)
            SeKohta2 = Len(pelaaja2Jono)
            nimijono = nimijono.Insert(SeKohta - SeKohta2, pelaaja2Jono)
            pelaaja2Jono = nimijono.Substring(0, SeKohta)
            '-------------------------------------------------------------------------------------------------------
            'Haetaan kierroksen tulokset
            FileGet(8, tu, 1000 * kierros + Pelaaja1)
            ' Codes map to strings exactly as Button1 maps them back: 10, 5 and 0 are win, draw
            ' and loss for white, and -1 to -4 are the special results. Any other code, such as
            ' the -10 that Button1 writes for an empty cell, shows as blank.
            If tu.TULOS = 10 Then
                uusitulos = ("1-0")
            ElseIf tu.TULOS = 5 Then
                uusitulos = ("½-½")
            ElseIf tu.TULOS = 0 Then
                uusitulos = ("0-1")
            ElseIf tu.TULOS = -1 Then
                uusitulos = ("V-L")
            ElseIf tu.TULOS = -2 Then
                uusitulos = ("L-V")
            ElseIf tu.TULOS = -3 Then
                uusitulos = ("X-X")
            ElseIf tu.TULOS = -4 Then
                uusitulos = ("Y-Y")
            Else
                uusitulos = ("")
            End If

            ' The row number is right-aligned in two characters and the player numbers in three,
            ' so columns line up when the name widths are equal.
            tulosrivitunniste = String.Format("{0,2}", j)

            'Pelaajat kiinnitetään muotoilujonoksi yhdeksi stringiksi.
            pelaajatunniste = String.Format("{0,3}", Pelaaja1) + " " + pelaaja1Jono + "  - "
            pelaajatunniste = pelaajatunniste + String.Format("{0,3}", Pelaaja2) + " " + pelaaja2Jono
            DataGridView1.Rows.Add(New Object() {tulosrivitunniste, pelaajatunniste, uusitulos})

        Next
        FileClose(6)
        FileClose(8)
        ' Starting at the first row makes the buttons act on row 0 until the user picks another
        ' row.
        valittuRivi = 0
    End Sub
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        Me.Close()
    End Sub

    Private Sub DataGridView1_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellClick
        ' RowIndex is -1 for a header click, which must not become the selected row.
        If e.RowIndex >= 0 Then
            valittuRivi = e.RowIndex
        End If
    End Sub

    ''' <summary>
    ''' Writes a white win into the selected row. In test mode the selection then moves one row
    ''' down, stopping at the last row, so results can be entered in sequence. Button4, Button5,
    ''' Button6 and the combo box repeat this pattern.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        DataGridView1.Item(2, valittuRivi).Value = "1-0"
        If testaus Then
            If valittuRivi < DataGridView1.Rows.Count - 1 Then
                valittuRivi = valittuRivi + 1
            End If
            DataGridView1.Item(2, valittuRivi).Selected = True
        End If
        Label3.Text = ""
    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        DataGridView1.Item(2, valittuRivi).Value = "½-½"
        If testaus Then
            If valittuRivi < DataGridView1.Rows.Count - 1 Then
                valittuRivi = valittuRivi + 1
            End If
            DataGridView1.Item(2, valittuRivi).Selected = True
        End If
        Label3.Text = ""
    End Sub

    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        DataGridView1.Item(2, valittuRivi).Value = "0-1"
        If testaus Then
            If valittuRivi < DataGridView1.Rows.Count - 1 Then
                valittuRivi = valittuRivi + 1
            End If
            DataGridView1.Item(2, valittuRivi).Selected = True
        End If
        Label3.Text = ""
    End Sub

    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click
        'Poistetaan valitun parin tulos
        DataGridView1.Item(2, valittuRivi).Value = ""

        ' Clearing a result means the round is no longer complete. The menu items that Button1
        ' enables after a complete round are disabled, and the round's LASKU flag in the
        ' competition record is set back to 0.
        Form3.PelaajamuutoksetToolStripMenuItem.Enabled = False
        Form4.KorjauksetToolStripMenuItem.Enabled = False

        'Kierroksen laskentatieto nollataan kilpailutiedostoon
        tiedPolku = hakemisto + "\KILPAILU." + tunnus
        FileOpen(10, tiedPolku, OpenMode.Random, , , Len(ki))  'Kilpailun tiedostotiedot
        FileGet(10, ki, kierrosLaskuri)
        ' The record is read first and written back whole, so only LASKU changes.
        ki.LASKU = 0
        FilePut(10, ki, kierrosLaskuri)
        FileClose(10)
        If testaus Then
            If valittuRivi < DataGridView1.Rows.Count - 1 Then
                valittuRivi = valittuRivi + 1
            End If
            DataGridView1.Item(2, valittuRivi).Selected = True
        End If
        Label3.Text = ""

    End Sub

    ''' <summary>
    ''' nrov counts the rows with a recognised result, and Button1 compares it with KP afterwards to
    ''' tell whether the round is complete.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ReDim annetutTulokset(KP)
        Dim VTULOS, MTULOS, PN As Integer
        Dim nrov As Integer
        For i = 0 To KP - 1
            ' Cells are read by row index 0 to KP-1 and match row i of korpar, because the grid
            ' rows were added in pair order.
            annetutTulokset(i) = DataGridView1.Item(2, i).Value
        Next
        nrov = 0

        '----------------------------------------------
        tiedPolku = hakemisto + "\TULOS." + tunnus
        FileOpen(8, tiedPolku, OpenMode.Random, , , Len(tu))  'Tulostiedosto
        tiedPolku = hakemisto + "\PARIT." + tunnus
        FileOpen(9, tiedPolku, OpenMode.Random, , , Len(pa))  'Varsinaiset parit
        For i = 0 To KP - 1
            If annetutTulokset(i) = "1-0" Then
                VTULOS = 10
                MTULOS = 0
                nrov = nrov + 1
            ElseIf annetutTulokset(i) = "½-½" Then
                VTULOS = 5
                MTULOS = 5
                nrov = nrov + 1
            ElseIf annetutTulokset(i) = "0-1" Then
                VTULOS = 0
                MTULOS = 10
                nrov = nrov + 1
            ElseIf annetutTulokset(i) = "V-L" Then
                ' V-L and L-V are mirrored: for V-L white gets -1 and black -2, and for L-V the
                ' two codes are swapped.
                VTULOS = -1
                MTULOS = -2
                nrov = nrov + 1
            ElseIf annetutTulokset(i) = "L-V" Then
                VTULOS = -2
                MTULOS = -1
                nrov = nrov + 1
            ElseIf annetutTulokset(i) = "X-X" Then
                VTULOS = -3
                MTULOS = -3
                nrov = nrov + 1
            ElseIf annetutTulokset(i) = "Y-Y" Then
                VTULOS = -4
                MTULOS = -4
                nrov = nrov + 1
            Else
                ' An empty or unrecognised cell stores -10 for both players and is not counted in
                ' nrov.
                VTULOS = -10
                MTULOS = -10
            End If
            ' Each result record is read before writing, so its other fields are kept. VARI stores
            ' the colour, 1 for white and 2 for black, so a swap from Button7 changes which player
            ' gets which code and colour.
            PN = korpar(i, 0)
            FileGet(8, tu, 1000 * kierrosLaskuri + PN)
            tu.TULOS = VTULOS
            tu.VARI = 1

            'Tulostiedoston tallentaminen kummankin pelaajan tulosten osalta
            FilePut(8, tu, 1000 * kierrosLaskuri + PN)
            PN = korpar(i, 1)
            FileGet(8, tu, 1000 * kierrosLaskuri + PN)
            tu.TULOS = MTULOS
            tu.VARI = 2

            FilePut(8, tu, 1000 * kierrosLaskuri + PN)

            ' The pair record is found by the pair number from column 2, not by the loop index.
            ' Only VALKEA and MUSTA are overwritten, and that is how a swap from Button7 reaches
            ' the file.
            PN = korpar(i, 2)
            FileGet(9, pa, 1000 * kierrosLaskuri + PN)

            pa.VALKEA = korpar(i, 0)
            pa.MUSTA = korpar(i, 1)
            'Parien tallentaminen
            FilePut(9, pa, 1000 * kierrosLaskuri + PN)

        Next
        FileClose(8)
        FileClose(9)


        ' With some results missing, ratings are still recalculated, but LASKU and the menu items
        ' are left as they are. The message says only finished games were counted.
        If nrov < KP Then
            SelojenLaskenta(kierrosLaskuri)
            Label3.Text = "Tulokset on tallennettu," + vbCrLf + "vain kierroksen päättyneistä peleistä" + vbCrLf + "on laskettu uudet vahvuusluvut."
        End If
        ' With every row filled, the round is marked complete by setting LASKU to 1 in its
        ' competition record. The menu items that Button6 disables are enabled again.
        If nrov = KP Then
            '------------------------------------------------------
            'Vahvuuslukujen laskenta
            SelojenLaskenta(kierrosLaskuri)

            ' Tieto tallennetaan tiedostoon
            tiedPolku = hakemisto + "\KILPAILU." + tunnus

            FileOpen(10, tiedPolku, OpenMode.Random, , , Len(ki))  'Kilpailun tiedostotiedot
            FileGet(10, ki, kierrosLaskuri)
            ki.LASKU = 1
            FilePut(10, ki, kierrosLaskuri)
            FileClose(10)
            Form3.PelaajamuutoksetToolStripMenuItem.Enabled = True
            Form4.KorjauksetToolStripMenuItem.Enabled = True

            Label3.Text = "Kierroksen kaikki tulokset on annettu" + vbCrLf + "ja uudet vahvuusluvut on laskettu."

        End If
        '-------------------------------------------------------------------------------
        ParTyo1()
        TeeTilannetaulukko()
        '-------------------------------------------------------------------------------

    End Sub

    Private Sub DataGridView1_RowEnter(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.RowEnter
        ' Row changes by keyboard or mouse both update the selected row, and RowIndex is taken as
        ' given.
        valittuRivi = e.RowIndex

    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox1.SelectedIndexChanged
        ' Indexes 0 to 3 pick the special results. Any other index leaves the cell unchanged,
        ' though test mode still moves down a row.
        Select Case ComboBox1.SelectedIndex
            Case 0
                DataGridView1.Item(2, valittuRivi).Value = ("V-L")
            Case 1
                DataGridView1.Item(2, valittuRivi).Value = ("L-V")
            Case 2
                DataGridView1.Item(2, valittuRivi).Value = ("X-X")
            Case 3
                DataGridView1.Item(2, valittuRivi).Value = ("Y-Y")
        End Select

        If testaus Then
            If valittuRivi < DataGridView1.Rows.Count - 1 Then
                valittuRivi = valittuRivi + 1
            End If
            DataGridView1.Item(2, valittuRivi).Selected = True
        End If
        Label3.Text = ""
    End Sub

    Private Sub Button7_Click(sender As Object, e As EventArgs) Handles Button7.Click
        'Vaihdetaan valitun parin pelaajien värit
        Dim it As Integer
        ' Only korpar and the player column change. The result cell keeps its string, which
        ' Button1 then applies to the new white player.
        it = korpar(valittuRivi, 0)
        korpar(valittuRivi, 0) = korpar(valittuRivi, 1)
        korpar(valittuRivi, 1) = it

        Dim kirjausPelaaja1, kirjausPelaaja2 As Integer
        kirjausPelaaja1 = korpar(valittuRivi, 0)
        kirjausPelaaja2 = korpar(valittuRivi, 1)

        Dim nimijono, pelaaja1Jono, pelaaja2Jono As String
        Dim pelaajatunniste As String
        Dim SeKohta, SeKohta1, SeKohta2 As Integer


        tiedPolku = hakemisto + "\PERUS." + tunnus
        FileOpen(6, tiedPolku, OpenMode.Random, , , Len(pe))  'Pelaajien perustiedot
        '--------------------------------------------------------------------------------------------------------
        'Haetaan 1 pelaajan nimitiedot nimijonoon ja talletetaan näyttöä varten muuttujaan
        FileGet(6, pe, kirjausPelaaja1)

        nimijono = pe.NIMI + Space(6)
        SeKohta = Len(nimijono)
        pelaaja1Jono = Trim(pe.SEURA)
        SeKohta1 = Len(pelaaja1Jono)
        nimijono = nimijono.Insert(SeKohta - SeKohta1, pelaaja1Jono)
        pelaaja1Jono = nimijono.Substring(0, SeKohta)
        '--------------------------------------------------------------------------------------------------------
        'Haetaan 2 pelaajan nimitiedot nimijonoon ja talletetaan näyttöä varten muuttujaan
        FileGet(6, pe, kirjausPelaaja2)
        nimijono = pe.NIMI + Space(6)
        pelaaja2Jono = Trim(pe.SEURA)
        SeKohta2 = Len(pelaaja2Jono)
        nimijono = nimijono.Insert(SeKohta - SeKohta2, pelaaja2Jono)
        pelaaja2Jono = nimijono.Substring(0, SeKohta)
        FileClose(6)
        '-------------------------------------------------------------------------------------------------------

        'Pelaajatunniste kootaan DataGridView:hen
        pelaajatunniste = String.Format("{0,3}", kirjausPelaaja1) + " " + pelaaja1Jono + "  - "
        pelaajatunniste = pelaajatunniste + String.Format("{0,3}", kirjausPelaaja2) + " " + pelaaja2Jono
        ' The text is rebuilt with the same name and club layout as at load and replaces column 1
        ' of the selected row.
        DataGridView1.Item(1, valittuRivi).Value = pelaajatunniste
    End Sub
End Class
