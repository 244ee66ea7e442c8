Imports System.IO

Public Class Form3
    Private Sub Form3_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The PERUS file is created only during tournament setup, so without it nothing in
        ' KILPAILU can be relied on, and the form closes itself instead of loading.
        tiedPolku = hakemisto + "\" + "PERUS." + tunnus
        If File.Exists(tiedPolku) = False Then
            MsgBox("Turnauksen tiedostot on perustamatta, " + vbCrLf + "siirry takaisin TURNAUKSEN PERUSTOIMET-näytölle.")
            Me.Close()
            Exit Sub
        End If

        tiedPolku = hakemisto + "\" + "KILPAILU." + tunnus
        FileOpen(10, tiedPolku, OpenMode.Random, , , Len(ki))
        ' Record 20 of KILPAILU is the header, holding the current round, the player count and the
        ' planned round count; round records use numbers 1 to KIERM.
        FileGet(10, ki, 20)
        kierrosLaskuri = ki.KR
        pelaajaLkm = ki.LKM
        kierrosMaara = ki.KIERM
        ' The header in ki is then replaced by the current round's own record, so the LASKU test
        ' below checks that round; at round 0, ki keeps the header's values.
        If kierrosLaskuri > 0 Then FileGet(10, ki, kierrosLaskuri)
        FileClose(10)

        Label1.Text = "Kierros " + CStr(kierrosLaskuri)
        ' Pelaajamuutokset koskevat seuraavaa kierrosta, joten ne sallitaan vasta kun kierroksen
        ' kaikki tulokset on kirjattu.
        If kierrosLaskuri = 0 Or ki.LASKU = 1 Then
            PelaajamuutoksetToolStripMenuItem.Enabled = True
        Else
            PelaajamuutoksetToolStripMenuItem.Enabled = False
        End If
        Form4.Close()
    End Sub

    Private Sub KeskeyttaneetToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles KeskeyttaneetToolStripMenuItem.Click
        ' Each of these menu items sets the shared Form7Param before opening the same dialog
        ' modally, and that string is the only thing that differs between the three handlers.
        Form7Param = "keskeytys"
        Form7.ShowDialog()
    End Sub

    Private Sub HuilaavatToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles HuilaavatToolStripMenuItem.Click
        Form7Param = "huilaus"
        Form7.ShowDialog()
    End Sub

    Private Sub TakaisinMukaanToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles TakaisinMukaanToolStripMenuItem.Click
        Form7Param = "takaisin"
        Form7.ShowDialog()
    End Sub

    Private Sub UusiPelaajaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles UusiPelaajaToolStripMenuItem.Click
        Form6Param = "lisays"
        Form6.ShowDialog()
    End Sub

    Private Sub SeuraavanKierroksenParitToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SeuraavanKierroksenParitToolStripMenuItem.Click
        Dim VirheKoodi As Boolean

        ' Pairing stops at the planned round count; with 7 rounds and a counter of 7, nothing more
        ' is paired.
        If kierrosLaskuri >= kierrosMaara Then
            MsgBox("Kaikkien " + CStr(kierrosMaara) + " kierroksen parit on jo muodostettu." + vbCrLf +
                   "Kierroksen voi lisätä MUUT TOIMET -näytöllä.")
            Exit Sub
        End If
        tiedPolku = hakemisto + "\" + "KILPAILU." + tunnus
        ' The previous round's record is read fresh from the file, because results may have been
        ' recorded since the form loaded; round 0 has no previous round to check.
        If kierrosLaskuri > 0 Then
            FileOpen(10, tiedPolku, OpenMode.Random, , , Len(ki))
            FileGet(10, ki, kierrosLaskuri)
            FileClose(10)
            If ki.LASKU <> 1 Then
                MsgBox("Kierroksen " + CStr(kierrosLaskuri) + " kaikkia tuloksia ei ole vielä kirjattu.")
                Exit Sub
            End If
        End If

        ' The counter is advanced first because KierroksenParit pairs the round given by
        ' kierrosLaskuri, and it is stepped back below if no pairing was found.
        kierrosLaskuri = kierrosLaskuri + 1
        KierroksenParit(VirheKoodi)
        If VirheKoodi = True Then
            tiedPolku = hakemisto + "\" + "KILPAILU." + tunnus
            FileOpen(10, tiedPolku, OpenMode.Random, , , Len(ki))
            ' The round record is read back before the update so that the pair count and bye
            ' written by KierroksenParit are kept; LASKU 0 marks the new round as not yet fully
            ' recorded.
            FileGet(10, ki, kierrosLaskuri)
            ki.KR = kierrosLaskuri
            ki.LKM = pelaajaLkm
            ki.AKTIIVIT = aktiiviLkm
            ki.LASKU = 0
            FilePut(10, ki, kierrosLaskuri)
            ' The header's KR must be updated as well, since Form3_Load takes the current round
            ' from record 20.
            FileGet(10, ki, 20)
            ki.KR = kierrosLaskuri
            FilePut(10, ki, 20)
            FileClose(10)
            Label1.Text = "Kierros " + CStr(kierrosLaskuri)
            PelaajamuutoksetToolStripMenuItem.Enabled = False
            ' Closing the default instance and showing it again makes the results form load anew
            ' for the new round.
            TulostenKirjaus.Close()
            TulostenKirjaus.Show()
        Else
            kierrosLaskuri = kierrosLaskuri - 1
            MsgBox("Kierrokselle " + CStr(kierrosLaskuri + 1) + " ei voitu muodostaa pareja.")
        End If
    End Sub

    Private Sub TulostenKirjausToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles TulostenKirjausToolStripMenuItem.Click
        If kierrosLaskuri = 0 Then
            MsgBox("Yhdenkään kierroksen pareja ei ole vielä muodostettu.")
            Exit Sub
        End If
        TulostenKirjaus.Close()
        TulostenKirjaus.Show()
    End Sub

    Private Sub TilannetaulukkoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles TilannetaulukkoToolStripMenuItem.Click
        ' The TULOKSET file is written by TeeTilannetaulukko, so it is missing until some round's
        ' results have been saved.
        If Not File.Exists(hakemisto + "\" + "TULOKSET." + tunnus) Then
            MsgBox("Tilannetaulukkoa ei ole vielä tehty," + vbCrLf + "se tehdään kun kierroksen tulokset tallennetaan.")
            Exit Sub
        End If
        AjantasTulos.Close()
        AjantasTulos.Show()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Me.Close()
    End Sub
End Class
