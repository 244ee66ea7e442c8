Public Class Selolistalta


    Private hakuAvain As String   'tallennatesse hakuakselia (näytetään vain Enter-painalluksen jälkeen) 
    Private uusienLkm As Integer
    Private pelaajaRivi As String

    Sub Selolistalta_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        If seloListaOts = "" Then
            MsgBox("Hae ensin Selolistan tiedot käyttöön")
            Me.Close()
        End If
        Label2.Text = seloListaOts     'selolist.txt:n otsikkorivi
    End Sub

    ''' <summary>
    ''' Button1 is hidden, so a search starts only from Enter in TextBox1.
    ''' </summary>
    Public Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Dim inx As Integer = 0
        Dim jnx As Integer = 0
        Dim hit As Integer              'alkavan tekstin löytymisen indeksi

        Dim sukuANimi As String
        Dim pit As Integer

        If TextBox1.Text = "" Then   'käynnistää haun vasta kun näppäimistöltä syötetty Enter (KeyPress-myötä)
            Exit Sub
        End If
        ListBox1.Items.Clear()
        ' Both the key and the names are uppercased, so case does not matter.
        hakuAvain = UCase(TextBox1.Text)

        pit = seloList.Length

        ' Row 0 is the list heading.
        For inx = 1 To pit - 1                      'ensimmäinen otsikkorivi(0) jäi pois
            sukuANimi = Trim(Mid(seloList(inx), 6, 18))
            sukuANimi = sukuANimi + " " + Mid(seloList(inx), 25, 12)
            sukuANimi = UCase(sukuANimi)
            hit = sukuANimi.IndexOf(hakuAvain)
            ' IndexOf = 0 accepts only matches at the very start, so "VIR" finds "VIRTANEN" but
            ' not "KIVIRANTA".
            If hit = 0 Then
                ListBox1.Items.Add(seloList(inx))
                jnx = jnx + 1
            End If
            ' The check runs after adding a row, so the search stops once the match count reaches
            ' 100.
            If jnx >= 100 Then            'varmuuden vuoksi vältytään runsaalta etäalasta 
                MsgBox("Vain sata ensimmäistä" + vbCrLf + " ehdot täyttävää näytetään")
                Exit Sub
            End If
        Next

    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click 'siirtää pelaaja tiedot listaBoxiin(2), josta Tallenna vie ne PELAAJAT-tiedostoon
        Dim valitutTiedot As String
        Dim sukunimi, etunimi As String

        valitutTiedot = ListBox1.SelectedItem
        ' With nothing selected, SelectedItem is Nothing, which VB treats as equal to "", so the
        ' handler exits.
        If valitutTiedot = "" Then
            Exit Sub
        End If

        sukunimi = Mid(valitutTiedot, 7, 18)      'selolistan alkuperäisen rivin mukaiset positiot
        etunimi = Mid(valitutTiedot, 25, 13)
        ' The row starts as 52 spaces because the Mid statement never changes the string's length.
        ' Each field lands at a fixed column: name 1-25, 26-34, 35-38, 39-44 and 52. Columns 45-51
        ' stay blank.
        pelaajaRivi = StrDup(52, " ")
        Dim valmisNimi As String
        valmisNimi = LTrim(RTrim(sukunimi) + " " + etunimi)
        ' Only the first 25 characters fit. Surname (18) + space + first name (13) can reach 32, so the
        ' tail of a long entry is cut off.
        Mid(pelaajaRivi, 1, 25) = valmisNimi               'alustetun pomminvarman jonon osat tallennusta varten 
        Mid(pelaajaRivi, 26, 9) = Mid(valitutTiedot, 38, 9)    'seura
        Mid(pelaajaRivi, 35, 4) = Mid(valitutTiedot, 49, 4)    'SELO
        Mid(pelaajaRivi, 39, 6) = Mid(valitutTiedot, 55, 6)    'selopelien määrä
        Mid(pelaajaRivi, 52, 1) = Mid(valitutTiedot, 63, 1)    'lisenssitieto
        ListBox2.Items.Add(pelaajaRivi)
        ' Clearing the search text leaves ListBox1 showing the earlier results.
        TextBox1.Text = ""

    End Sub

    Private Sub ListBox1_DblClick(sender As Object, e As EventArgs) Handles ListBox1.DoubleClick
        Button2_Click(sender, Nothing)               'siirtää klikatun kilpailijan listaBox2:een
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        Dim inx As Integer = 0
        Dim tunnusHit As Boolean
        tiedPolku = hakemisto + "\" + "PELAAJAT" + "." + tunnus        'luodaan kilpailu/käyttäjäkohtainen tiedostonimi

        If System.IO.File.Exists(tiedPolku) Then
            LuePelaajat()
        Else           '-----tiedostoa ei ole
            ' With no file, the count is zero and no duplicate comparison is made.
            pelaajaLkm = 0
        End If

        uusienLkm = ListBox2.Items.Count

        If uusienLkm > 0 Then
            Dim lkm As Integer = 0
            ' Append mode also creates the file if it is missing. File number 1 must not be open
            ' elsewhere while this loop runs.
            FileOpen(1, tiedPolku, OpenMode.Append, OpenAccess.Default, OpenShare.Default)

            For inx = 0 To uusienLkm - 1
                tunnusHit = False                   'onko uusi pelaaja jo tiedostossa
                pelaajaRivi = ListBox2.Items.Item(inx)
                If pelaajaRivi <> " " Then

                    If pelaajaLkm > 0 Then                     'jos jokin jo kirjattu pelaaja tiedostossa,vertaa päällekkäisyyden estämisen vuoksi  
                        If PelaajaJoListalla(pelaajaRivi) Then    '0-32 eli 33 kpl tarkastus nimi + tunnus
                            tunnusHit = True
                            MsgBox("Pelaajan  " + pelaajaRivi + vbCrLf + "tiedot on jo tiedostossa, rivi ohitetaan.")
                        End If
                    End If
                    If Not tunnusHit Then
                        PrintLine(1, pelaajaRivi)        'kirjoitetaan uuden pelaajan rivi tiedostoon
                        lkm = lkm + 1
                        pelaajaLkm = pelaajaLkm + 1                  'siirretään pelaajarivi myös pelaajataulukkoon (lisäys)
                        ' Appending to pelaajaList as well as the file means a repeated row within
                        ' the same ListBox2 batch is also caught as a duplicate.
                        pelaajaList(pelaajaLkm - 1) = pelaajaRivi
                    End If
                End If
            Next inx
            FileClose(1)
            ListBox2.Items.Clear()
            Dim tekstiOts As String = "Uusia pelaajatietoja on talletettu tiedostoon" + vbCrLf
            tekstiOts = tekstiOts + tiedPolku + vbCrLf
            tekstiOts = tekstiOts & lkm & " kappaletta. " + vbCrLf
            tekstiOts = tekstiOts + "Pelaajien määrä tiedostossa on yhteensä " & pelaajaLkm
            MsgBox(tekstiOts)

        End If

    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click    'poistutaan Selolistalta
        Me.Close()
    End Sub

    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click   ' Poistetaan listasta(2) valitut rivit 

        Dim varoVastaus As MsgBoxResult
        Dim valVaroMuoto As MsgBoxStyle
        Dim varoTeksti As String

        varoTeksti = "Poistetaanko valitut pelaajat?"
        valVaroMuoto = MsgBoxStyle.YesNo + MsgBoxStyle.Critical + MsgBoxStyle.DefaultButton2
        varoVastaus = MsgBox(varoTeksti, valVaroMuoto)
        If varoVastaus = MsgBoxResult.No Then
            Exit Sub
        End If
        While ListBox2.SelectedItems.Count > 0
            ListBox2.Items.Remove(ListBox2.SelectedItem)
        End While

    End Sub

    Private Sub textbox1_Keypress(sender As Object, e As KeyPressEventArgs) Handles TextBox1.KeyPress
        If e.KeyChar = ControlChars.Cr Then             ' jos näppäimistön Enter painettu
            ' Without this line, Enter in a single-line TextBox beeps.
            e.Handled = True                           ' ei pientä piippaus-ääntä Enter painalluksesta
            If TextBox1.Focused Then                  ' ja vain jos hakukenttä TextBox1 aktiivinen
                Button1_Click(sender, Nothing)
            End If
        End If
    End Sub
End Class
