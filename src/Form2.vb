' Acts as the main menu form. Menu items that need a tournament are enabled only when tunnus is
' set, and each menu item either opens another form or first checks that the tournament files
' named with the tunnus extension exist. Label2 shows status text and is cleared as most actions
' start. Selopaivitys copies ratings, rated-game counts and licence flags from selolist.txt into
' the fixed-width player lines. It then rewrites the PELAAJAT file, updates the random-access
' PERUS records and copies each rating into the TULOS records from 1001 upward.
Imports System.IO
Public Class Form2

    ''' <summary>
    ''' While tunnus is empty, the registration, file-creation, parameter and group-size items stay
    ''' disabled, so their handlers can always build file names from a non-empty tunnus.
    ''' </summary>
    Private Sub Form2_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Label2.Text = ""
        If tunnus = "" Then
            IlmoittautuminenToolStripMenuItem.Enabled = False
            TiedostojenLuontiToolStripMenuItem.Enabled = False
            ParametritToolStripMenuItem.Enabled = False
            RyhmäkootToolStripMenuItem.Enabled = False
        Else
            IlmoittautuminenToolStripMenuItem.Enabled = True
            TiedostojenLuontiToolStripMenuItem.Enabled = True
            ParametritToolStripMenuItem.Enabled = True
            RyhmäkootToolStripMenuItem.Enabled = True
        End If
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click

        Me.Close()

    End Sub

    Private Sub PerustiedotToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PerustiedotToolStripMenuItem.Click

        Label2.Text = ""
        Dialog1.Show()

    End Sub

    Private Sub PelaajatietojenSelausToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PelaajatietojenSelausToolStripMenuItem.Click

        Label2.Text = ""

        Pelaajalista.Show()

    End Sub

    ''' <summary>
    ''' Both loaders run before the form opens, so Selolistalta is shown only after the rating list
    ''' and the player list have been read.
    ''' </summary>
    Private Sub SelolistaltaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SelolistaltaToolStripMenuItem.Click

        Label2.Text = ""
        SelolistanTiedot()
        LuePelaajat()
        Selolistalta.Show()

    End Sub

    Private Sub KysellenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles KysellenToolStripMenuItem.Click

        Label2.Text = ""
        LuePelaajat()
        Kysellen.Show()

    End Sub
    ''' <summary>
    ''' The flag only decides whether the success message appears, and TeeSeloRajat runs either way.
    ''' </summary>
    Private Sub TiedostojenLuontiToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles TiedostojenLuontiToolStripMenuItem.Click

        Dim alustettuTiedostot As Boolean
        TiedostojenAlustus(alustettuTiedostot)
        If alustettuTiedostot Then Label2.Text = "Ohjelman tarvitsemat" & vbCrLf _
            & "tiedostot on alustettu"

        TeeSeloRajat()

    End Sub
    Private Sub PelaajatiedotKopioidaanToolStripMenuItem_Click(sender As Object, e As EventArgs) _
        Handles PelaajatiedotKopioidaanToolStripMenuItem.Click

        Label2.Text = ""

        PelaajatietojenKopiointi.Show()

    End Sub
    Private Sub ParametritToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ParametritToolStripMenuItem.Click

        Label2.Text = ""

        ' Parameters can be given only once the KILPAILU file exists, and that file is made by the
        ' file-creation action.
        tiedPolku = hakemisto & "\KILPAILU." & tunnus
        If Not (File.Exists(tiedPolku)) Then
            Label2.Text = "Ensin on tehtävä turnauksen" & vbCrLf _
                & "tiedostojen luonti"
        Else
            ParametrienAntaminen.Show()
        End If

    End Sub

    Private Sub RyhmäkootToolStripMenuItem_Click(sender As Object, e As EventArgs) _
        Handles RyhmäkootToolStripMenuItem.Click

        ' The existence check is on PERUS, but the player count is read from record 20 of the
        ' KILPAILU file, and TeeRyhmat uses that count in pelaajaLkm.
        tiedPolku = hakemisto & "\PERUS." & tunnus
        Label2.Text = " "
        If Not (File.Exists(tiedPolku)) Then
            Label2.Text = "Ensin on tehtävä turnauksen" & vbCrLf _
                & "tiedostojen luonti"
        Else
            tiedPolku = hakemisto & "\KILPAILU." & tunnus
            FileOpen(10, tiedPolku, OpenMode.Random, , , Len(ki))
            FileGet(10, ki, 20)
            pelaajaLkm = ki.LKM
            FileClose(10)
            TeeRyhmat.Show()
        End If

    End Sub
    Private Sub TurnauksenUusiAloitusToolStripMenuItem_Click(sender As Object, e As EventArgs) _
        Handles TurnauksenUusiAloitusToolStripMenuItem.Click
        ' Restarting is offered only when PERUS exists; otherwise the click does nothing.
        tiedPolku = hakemisto & "\PERUS." & tunnus
        If File.Exists(tiedPolku) Then
            Dim vastaus As Integer
            vastaus = MsgBox("Turnauksen aloittaminen alusta uudelleen" & vbCrLf _
                           & "tuhoaa aikaisemmat kierroskohtaiset tiedot." & vbCrLf _
                           & "Ilmoittautuneita voidaan tämän jälkeen poistaa ja lisätä." & vbCrLf _
                           & "Turnaustiedostot pitää muodostaa uudestaan." & vbCrLf _
                           & "Haluatko jatkaa?", vbCritical + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "Varoitus")

            ' DefaultButton2 makes No the default, and any answer other than Yes leaves all files
            ' untouched.
            If Not vastaus = vbYes Then

                Exit Sub

            Else

                Try

                    ' Only PERUS is deleted. Copying player data is then disabled, and both ways
                    ' of adding registrations are enabled again.
                    File.Delete(tiedPolku)

                    PelaajatiedotKopioidaanToolStripMenuItem.Enabled = False

                    SelolistaltaToolStripMenuItem.Enabled = True
                    KysellenToolStripMenuItem.Enabled = True

                Catch ee As Exception
                    MsgBox("Turnauksen uusi aloitus ei onnistunut")
                End Try

            End If

        End If

    End Sub

    Private Sub Selopaivitys_Click(sender As Object, e As EventArgs) Handles Selopaivitys.Click
        Dim tiedoston1nimi, tiedoston2nimi, tanaNimi, tanaSelo, tanaLkm, viesti, tanaLisenssi, lStr As String, i, j, rKoko As Integer
        ' This local variable shadows the shared tiedPolku, so the path other handlers read is
        ' left unchanged by this routine.
        Dim tiedPolku As String
        tiedPolku = hakemisto & "\selolist.txt"
        If Not File.Exists(tiedPolku) Then
            MsgBox("tiedostoa selolist.txt ei löydy")
            Exit Sub
        End If
        LuePelaajat()
        ' With no players read, no file is touched.
        If pelaajaLkm = 0 Then Exit Sub
        SelolistanTiedot()
        ' The j loop starts at 1, so index 0 of seloList is never matched.
        rKoko = seloList.Length  'rivien lukumäärä
        'päivitetään Pelaajatiedot
        For i = 0 To pelaajaLkm - 1
            ' The match key is the name from columns 0–24, trimmed, then a space and the club from
            ' columns 25–32 untrimmed, all in upper case.
            tiedoston1nimi = pelaajaList(i).Substring(0, 25).Trim
            tiedoston1nimi = tiedoston1nimi & " " & pelaajaList(i).Substring(25, 8)
            tiedoston1nimi = tiedoston1nimi.ToUpper
            For j = 1 To rKoko - 1
                tiedoston2nimi = seloList(j)
                ' Lines of 55 characters or fewer are skipped, since the key reaches column 44 and
                ' the data columns start at 48.
                If tiedoston2nimi.Length > 55 Then
                    ' The key is the surname from columns 6–23 and the first name from columns
                    ' 24–35, trimmed together, then a space and the 8-column club. For example,
                    ' "VIRTANEN" and "MATTI" with club "HSK" padded to 8 give "VIRTANEN MATTI HSK
                    ' ", which matches the player line's key.
                    tanaNimi = tiedoston2nimi.Substring(6, 18).Trim
                    tanaNimi = tanaNimi & " " & tiedoston2nimi.Substring(24, 12)
                    tanaNimi = tanaNimi.Trim & " " & tiedoston2nimi.Substring(37, 8)
                    tanaNimi = tanaNimi.ToUpper
                    If tiedoston1nimi = tanaNimi Then
                        ' A line may end before the count or the flag; padding blanks the missing columns.
                        tiedoston2nimi = tiedoston2nimi.PadRight(63)
                        ' From the list line it takes the rating in columns 48–51, the game count
                        ' in columns 54–59 and the licence flag in column 62.
                        tanaSelo = tiedoston2nimi.Substring(48, 4)
                        tanaLkm = tiedoston2nimi.Substring(54, 6)
                        tanaLisenssi = tiedoston2nimi.Substring(62, 1)
                        lStr = pelaajaList(i)
                        ' A blank rating keeps the player's old rating, but the game count
                        ' (columns 38–43) and the licence flag (column 51) are always overwritten,
                        ' even with blanks.
                        If tanaSelo.Trim <> "" Then
                            lStr = lStr.Remove(34, 4)
                            lStr = lStr.Insert(34, tanaSelo)
                        End If
                        lStr = lStr.Remove(38, 6)
                        lStr = lStr.Insert(38, tanaLkm)
                        lStr = lStr.Remove(51, 1)
                        lStr = lStr.Insert(51, tanaLisenssi)
                        pelaajaList(i) = lStr
                        ' Only the first matching list line is used for each player.
                        Exit For
                    End If
                End If
            Next j
        Next i
        tiedPolku = hakemisto & "\PELAAJAT." & tunnus
        If Not File.Exists(tiedPolku) Then
            MsgBox("Pelaajatiedostoa ei ole vielä olemassa")
        Else
            ' Output mode empties the file and writes every player line back in list order.
            FileOpen(1, tiedPolku, OpenMode.Output)
            For i = 0 To pelaajaLkm - 1
                PrintLine(1, pelaajaList(i))
            Next i
            FileClose(1)
        End If
        viesti = "Pelaajien selo, selopelien määrä ja  "
        viesti = viesti & vbCrLf & "lisenssitieto on päivitetty tiedostoon "
        viesti = viesti & vbCrLf & tiedPolku
        MsgBox(viesti)

        ' päivitetään Perustiedot 
        tiedPolku = hakemisto & "\PERUS." & tunnus
        If File.Exists(tiedPolku) Then
            ' PERUS records are numbered from 1, so list index i maps to record i+1.
            FileOpen(6, tiedPolku, OpenMode.Random, , , Len(pe))
            For i = 0 To pelaajaLkm - 1
                FileGet(6, pe, i + 1)
                ' This key trims the club and does not change case. A record is updated only when
                ' its name and club match a player line exactly after trimming.
                tiedoston1nimi = pe.NIMI.Trim
                tiedoston1nimi = tiedoston1nimi & " " & pe.SEURA.Trim
                For j = 0 To pelaajaLkm - 1
                    tiedoston2nimi = pelaajaList(j)
                    tanaNimi = tiedoston2nimi.Substring(0, 25).Trim
                    tanaNimi = tanaNimi & " " & tiedoston2nimi.Substring(25, 8).Trim
                    If tiedoston1nimi = tanaNimi Then
                        tanaSelo = tiedoston2nimi.Substring(34, 4)
                        tanaLkm = tiedoston2nimi.Substring(38, 6)
                        ' Val reads the leading digits, so a blank count becomes 0, and a blank
                        ' rating leaves SELO unchanged.
                        pe.LKM = CInt(Val(tanaLkm))
                        If tanaSelo.Trim <> "" Then pe.SELO = CInt(Val(tanaSelo))
                        FilePut(6, pe, i + 1)
                        Exit For
                    End If
                Next j
            Next i
            FileClose(6)
            ' ja peliluettelo, jos on aloiltu kierros tai parempaa
            ' Jos ei ole , niin TULOS-tiedostossa on vain kaksi kohtaa
            viesti = "Pelaajien selot ja selopelien määrät "
            viesti = viesti & vbCrLf & "on päivitetty tiedostoihin "
            viesti = viesti & vbCrLf & tiedPolku
            viesti = viesti & vbCrLf & hakemisto & "\TULOS." & tunnus
            MsgBox(viesti)
            ' pelaajaLkm is reloaded from KILPAILU record 20, so the TULOS loop runs over the
            ' tournament's own player count rather than the count taken from the player list.
            tiedPolku = hakemisto & "\KILPAILU." & tunnus
            FileOpen(10, tiedPolku, OpenMode.Random, , , Len(ki))
            FileGet(10, ki, 20)
            pelaajaLkm = ki.LKM
            FileClose(10)
            tiedPolku = hakemisto & "\TULOS." & tunnus
            FileOpen(8, tiedPolku, OpenMode.Random, , , Len(tu))
            tiedPolku = hakemisto & "\PERUS." & tunnus
            FileOpen(6, tiedPolku, OpenMode.Random, , , Len(pe))
            For i = 1 To pelaajaLkm
                FileGet(6, pe, i)
                ' TULOS record 1000+i belongs to the player in PERUS record i. Only SELO is copied
                ' there, and the other fields are written back as they were read.
                FileGet(8, tu, 1000 + i)
                tu.SELO = pe.SELO
                FilePut(8, tu, 1000 + i)
            Next i
            FileClose(6)
            FileClose(8)
        End If
    End Sub
End Class
