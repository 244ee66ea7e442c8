''' <summary>
''' Lets the user correct an existing player or add a new one in tournament data kept in
''' random-access files named from hakemisto and tunnus, with Form6Param ("korjaus" or "lisays")
''' picking the mode before the form loads. Load reads the player count from record 20 of KILPAILU,
''' opens PERUS as file 6 and, when correcting, lists every player as a fixed-width text row.
''' Button1_Click cuts a chosen row back into the text boxes by column position, so the layouts
''' built in Load, Button1_Click and Button2_Click must stay in step. Button2_Click checks the
''' fields, then writes PERUS and TULOS, and also KILPAILU when adding.
''' </summary>
Public Class Form6
    ''' <summary>
    ''' Set True at the start of each save and cleared when validation fails, so the file writes run
    ''' only for valid input.
    ''' </summary>
    Dim tietojaMuutettu As Boolean = False
    ''' <summary>
    ''' Index of the row taken by Siirrä; a successful correction replaces that row in both
    ''' pelaajaList and ListBox1.
    ''' </summary>
    Dim paivRiviIndeksi As Integer
    Dim pelnimi As String
    ''' <summary>
    ''' Record number in PERUS; when adding it is one past the current player count.
    ''' </summary>
    Dim pelNro As Integer
    Private Sub Form6_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        tiedPolku = hakemisto + "\KILPAILU." + tunnus
        FileOpen(10, tiedPolku, OpenMode.Random, OpenAccess.Default, OpenShare.Default, Len(ki))
        ' Record 20 of KILPAILU holds the value read into ki, whose LKM is used as the player
        ' count.
        FileGet(10, ki, 20)
        pelaajaLkm = ki.LKM
        FileClose(10)
        tiedPolku = hakemisto + "\PERUS." + tunnus
        ' File 6 stays open while the form is shown, because Button2_Click writes to it.
        ' Closing the form, by Button3_Click or the window's close box, closes it.
        FileOpen(6, tiedPolku, OpenMode.Random, OpenAccess.Default, OpenShare.Default, Len(pe))
        Dim rivi As String
        Label8.Text = " "
        ListBox1.Items.Clear()
        If Form6Param = "korjaus" Then
            ' Players are PERUS records 1 to pelaajaLkm, so record i lands at pelaajaList(i - 1).
            For i As Integer = 1 To pelaajaLkm
                FileGet(6, pe, i)
                ' Row layout: number right-aligned in columns 1-3 and a space, then NIMI and
                ' SEURA, then SELO and LKM right-aligned in 5 columns each and the group in 2;
                ' Button1_Click reads these at columns 5, 30, 38, 43 and 48, which holds when NIMI
                ' fills 25 and SEURA 8 characters.
                rivi = String.Format("{0,3}", pe.NRO) + " "
                rivi = rivi + pe.NIMI + pe.SEURA
                rivi = rivi + String.Format("{0,5}", pe.SELO)
                rivi = rivi + String.Format("{0,5}", pe.LKM)
                rivi = rivi + String.Format("{0,2}", pe.RYHNRO)
                pelaajaList(i - 1) = rivi
            Next i
            For i As Integer = 0 To pelaajaLkm - 1
                ListBox1.Items.Add(pelaajaList(i))
            Next i
            Label8.Text = "Valitse pelaaja ja paina Siirrä," + vbCrLf + "jolloin tiedot siirtyvät" + vbCrLf + "alla oleviin päivityskenttin"
            ' Päivitä waits for Siirrä, which sets the player number and row it writes.
            Button2.Enabled = False
        End If
        If Form6Param = "lisays" Then
            Button1.Enabled = False
            Button2.Enabled = True
            ' With 12 players the new one gets number 13.
            pelNro = pelaajaLkm + 1
            TextBox6.Text = pelNro.ToString
            TextBox7.Focus()
        End If
    End Sub
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Dim valittuRivi As String
        Dim etunimi As String
        Dim sukunimi As String
        Dim indeksi As Integer
        If ListBox1.SelectedIndex < 0 Then Exit Sub
        valittuRivi = ListBox1.SelectedItem
        paivRiviIndeksi = ListBox1.SelectedIndex
        ' The name sits in columns 5-29; the surname is the text up to and including the first
        ' space, so "Virtanen Matti" gives "Virtanen " and "Matti". With no space InStr returns 0,
        ' the surname is empty and the whole name goes to the first name.
        pelnimi = Mid(valittuRivi, 5, 25)
        indeksi = InStr(1, pelnimi, " ")
        sukunimi = Mid(pelnimi, 1, indeksi)
        etunimi = Mid(pelnimi, indeksi + 1, Len(pelnimi) - indeksi)
        TextBox1.Text = sukunimi 'pe.NIMI
        TextBox2.Text = etunimi 'pe.NIMI
        TextBox3.Text = Mid(valittuRivi, 30, 8) 'pe.SEURA
        TextBox4.Text = Trim(Mid(valittuRivi, 38, 5))  'pe.SELO
        TextBox5.Text = Trim(Mid(valittuRivi, 43, 5)) 'pe.LKM
        TextBox6.Text = Mid(valittuRivi, 1, 3) 'pe.NRO
        TextBox7.Text = Trim(Mid(valittuRivi, 48, 2)) 'pe.RYHNRO
        ' Val skips the padding spaces before the right-aligned number.
        pelNro = Val(TextBox6.Text)
        Button2.Enabled = True
        Label8.Text = ""
    End Sub
    Private Sub ListBox1_DblClick(sender As Object, e As EventArgs) Handles ListBox1.DoubleClick
        ' A double-click does the same as Siirrä.
        Button1_Click(sender, Nothing)
    End Sub
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Dim uusiRivi As String
        Dim nimiVirhe, seuraVirhe, seloVirhe, seloArvoVirhe, ryhmaVirhe As Boolean
        Dim viestiPaate As String
        viestiPaate = "" 'valmistelua varoitusviestiä varten
        nimiVirhe = False : seuraVirhe = False : seloVirhe = False : seloArvoVirhe = False : ryhmaVirhe = False
        tietojaMuutettu = True
        ' A 52-character blank row is filled in place; the Mid statement never grows the string,
        ' so a name over 25 or a club over 8 characters is cut off.
        uusiRivi = StrDup(52, " ") 'pelaajan tietoja valmistellaan Listiin siirtymistä varten
        Mid(uusiRivi, 1, 4) = TextBox6.Text  'pelaajan numero
        ' When both names are empty, LTrim removes the lone joining space and the empty result
        ' raises the name error.
        pelnimi = LTrim(RTrim(TextBox1.Text) + " " + TextBox2.Text) 'sukunimi ja etunimi
        If pelnimi = "" Then
            nimiVirhe = True
        End If
        Mid(uusiRivi, 5, 25) = pelnimi
        If LTrim(TextBox3.Text) = "" Then
            seuraVirhe = True
        End If
        Mid(uusiRivi, 30, 8) = LTrim(TextBox3.Text)
        ' "0" is what the box holds after each save, so an untouched SELO field gives this message
        ' and the range message too.
        If TextBox4.Text = "0" Then
            seloVirhe = True
        End If
        If Val(TextBox4.Text) < 1 Or Val(TextBox4.Text) > 3100 Then
            seloArvoVirhe = True
        End If
        ' Numbers are right-aligned to end at columns 42, 47 and 49, matching Load; SELO "1850"
        ' has 4 characters and fills columns 39-42.
        Dim chars As Integer = Len(TextBox4.Text)
        Mid(uusiRivi, 43 - chars, chars) = TextBox4.Text
        chars = Len(TextBox5.Text)
        Mid(uusiRivi, 48 - chars, chars) = TextBox5.Text
        chars = Len(TextBox7.Text)
        Mid(uusiRivi, 50 - chars, chars) = TextBox7.Text
        If Val(TextBox7.Text) < 1 Then
            ryhmaVirhe = True
        End If
        If Form6Param = "korjaus" Then pelaajaList(paivRiviIndeksi) = uusiRivi
        ' Messages are joined with line breaks, and nothing is saved until every check passes.
        If nimiVirhe Or seuraVirhe Or seloVirhe Or seloArvoVirhe Or ryhmaVirhe Then
            If nimiVirhe Then viestiPaate = "Pelaajan nimi puuttuu"
            If seuraVirhe Then viestiPaate += vbCrLf + "Anna seuratieto tai maatunnus"
            If seloVirhe Then viestiPaate += vbCrLf + "Anna SELO-luvulle arvio"
            If seloArvoVirhe Then viestiPaate += vbCrLf + "SELO-luku oltava välillä 1-3100"
            If ryhmaVirhe Then viestiPaate += vbCrLf + "Ryhmä-numero oltava välillä 1-ryhmien määrä"
            MsgBox(viestiPaate)
            tietojaMuutettu = False
        Else
            If Form6Param = "korjaus" Then
                ListBox1.Items(paivRiviIndeksi) = uusiRivi
                ' Another correction needs a new Siirrä first.
                Button2.Enabled = False
            End If
            If tietojaMuutettu = True Then
                pelNro = Val(TextBox6.Text)
                pe.NRO = pelNro
                pe.NIMI = pelnimi
                pe.SEURA = LTrim(TextBox3.Text)
                pe.SELO = Val(TextBox4.Text)
                pe.LKM = Val(TextBox5.Text)
                pe.RYHNRO = Val(TextBox7.Text)
                ' The record number is the player number, so the number field decides which PERUS
                ' record is overwritten.
                FilePut(6, pe, pelNro)
                tiedPolku = hakemisto + "\TULOS." + tunnus
                ' TULOS records are addressed as round * 1000 + player, e.g. player 13 in round 1
                ' is record 1013.
                FileOpen(8, tiedPolku, OpenMode.Random, OpenAccess.Default, OpenShare.Default, Len(tu))
                If Form6Param = "lisays" Then
                    ' The count is raised both in memory and in KILPAILU record 20, so a later
                    ' load also includes the new player.
                    pelaajaLkm = pelaajaLkm + 1
                    tiedPolku = hakemisto + "\KILPAILU." + tunnus
                    FileOpen(10, tiedPolku, OpenMode.Random, OpenAccess.Default, OpenShare.Default, Len(ki))
                    FileGet(10, ki, 20)
                    ki.LKM = pelaajaLkm
                    FilePut(10, ki, 20)
                    FileClose(10)
                    FileGet(8, tu, 1000 + pelaajaLkm)
                    tu.KR = 1
                    tu.TYYPPI = 0
                    tu.SELO = pe.SELO
                    FilePut(8, tu, 1000 + pelaajaLkm)
                    ' The new player also gets a record for the round after kierrosLaskuri; with
                    ' kierrosLaskuri 3 and player 13 that is record 4013, with colour and opponent
                    ' 0 and TULOS -10.
                    FileGet(8, tu, (kierrosLaskuri + 1) * 1000 + pelaajaLkm)
                    tu.SELO = pe.SELO
                    tu.TYYPPI = 1
                    tu.KR = kierrosLaskuri + 1
                    tu.VARI = 0
                    tu.VASTUS = 0
                    tu.TULOS = -10
                    FilePut(8, tu, (kierrosLaskuri + 1) * 1000 + pelaajaLkm)
                End If
                If Form6Param = "korjaus" Then
                    ' A correction changes only SELO in the player's round-1 TULOS record and
                    ' leaves its other fields as read.
                    FileGet(8, tu, 1000 + pelNro)
                    tu.SELO = pe.SELO 'päivitä lähtössä käytettävä SELO
                    FilePut(8, tu, 1000 + pelNro)
                    Label8.Text = "Päivitykset on tehty tiedostoihin" + vbCrLf + hakemisto + "\PERUS." + tunnus + " ja" + vbCrLf + hakemisto + "\TULOS." + tunnus
                End If
                If Form6Param = "lisays" Then
                    Label8.Text = "Uuden pelaajan tiedot on" + vbCrLf + "lisätty numerolla " & pelNro
                End If
                FileClose(8)
                TextBox1.Text = ""
                TextBox2.Text = ""
                TextBox3.Text = ""
                TextBox4.Text = "0"
                TextBox5.Text = "0"
                ' The boxes are reset for a further addition, showing the next free number.
                pelNro = pelaajaLkm + 1
                TextBox6.Text = pelNro.ToString
                TextBox7.Text = ""
            End If
        End If
    End Sub
    Private Sub TextBox4_TextChanged(sender As Object, e As EventArgs) Handles TextBox4.TextChanged
        Dim intvalue As Integer
        Dim strText As String = TextBox4.Text
        For i = 0 To strText.Length - 1
            ' Only character codes 48-57, the digits 0-9, are accepted; e.g. "18a0" fails at "a"
            ' (97) and the box is cleared, which raises TextChanged again on empty text with no
            ' message.
            intvalue = Convert.ToInt32(strText(i))
            If (intvalue < 48 Or intvalue > 57) Then
                System.Windows.Forms.MessageBox.Show("vain numerot kelpaavat")
                TextBox4.Text = String.Empty
                Exit For
            End If
        Next
    End Sub
    Private Sub TextBox5_TextChanged(sender As Object, e As EventArgs) Handles TextBox5.TextChanged
        Dim intvalue As Integer
        Dim strText As String = TextBox5.Text
        For i = 0 To strText.Length - 1
            ' Same digit-only rule for LKM.
            intvalue = Convert.ToInt32(strText(i))
            If (intvalue < 48 Or intvalue > 57) Then
                System.Windows.Forms.MessageBox.Show("vain numerot kelpaavat")
                TextBox5.Text = String.Empty
                Exit For
            End If
        Next
    End Sub
    Private Sub TextBox7_TextChanged(sender As Object, e As EventArgs) Handles TextBox7.TextChanged
        Dim intvalue As Integer
        Dim strText As String = TextBox7.Text
        For i = 0 To strText.Length - 1
            ' Same digit-only rule for the group number.
            intvalue = Convert.ToInt32(strText(i))
            If (intvalue < 48 Or intvalue > 57) Then
                System.Windows.Forms.MessageBox.Show("pelajan ryhmä annetaan numerona" + vbCrLf + "(A=1, B=2, C=3 jne)")
                TextBox7.Text = String.Empty
                Exit For
            End If
        Next
    End Sub
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        Me.Close()
    End Sub
    Private Sub Form6_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Button1.Enabled = True
        ' Releases PERUS, opened as file 6 in Load.
        FileClose(6)
    End Sub
End Class
