''' <summary>
''' Builds the comparison list after the current round: for every player it gathers group, points so
''' far and the rating carried into the next round, ranks them, writes one VERTAUS record per player
''' and shows the ranked list. Button1 opens KILPAILU, PERUS, TULOS and VERTAUS as random-access
''' files under fixed file numbers and closes them all at the end, with the shared record variables
''' ki, pe, tu and VE as buffers throughout. RadioButton1 chooses between ranking within groups and
''' one overall list, and that choice is saved in the round's KILPAILU record, while record 20 keeps
''' the round the list was made for.
''' </summary>
Public Class Vertailu

    Private Sub Vertailu_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Label1.Text = Trim(otsikko) + "   Vertailulista kierroksen " & kierrosLaskuri & " jälkeen"
        ListBox1.Items.Clear()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' Arrays are sized pelaajaLkm so that index i can be the player number; slot 0 stays
        ' unused.
        Dim pisteet(pelaajaLkm) As Single
        Dim uselo(pelaajaLkm), ryhma(pelaajaLkm) As Integer
        Dim jarjestys As New List(Of Integer)
        Dim i, p As Integer
        Dim ryhmittain As Boolean = RadioButton1.Checked

        tiedPolku = hakemisto + "\" + "KILPAILU." + tunnus
        FileOpen(10, tiedPolku, OpenMode.Random, , , Len(ki))
        FileGet(10, ki, 20)
        TAPA = ki.TAPA
        tiedPolku = hakemisto + "\" + "PERUS." + tunnus
        FileOpen(6, tiedPolku, OpenMode.Random, , , Len(pe))
        tiedPolku = hakemisto + "\" + "TULOS." + tunnus
        FileOpen(8, tiedPolku, OpenMode.Random, , , Len(tu))
        tiedPolku = hakemisto + "\" + "VERTAUS." + tunnus
        FileOpen(11, tiedPolku, OpenMode.Random, , , Len(VE))

        For i = 1 To pelaajaLkm
            FileGet(6, pe, i)
            ryhma(i) = pe.RYHNRO
            pisteet(i) = KierrostenPisteet(i)
            ' Vahvuusluku kierroksen jälkeen on seuraavan kierroksen lähtöselo
            FileGet(8, tu, 1000 * (kierrosLaskuri + 1) + i)
            uselo(i) = tu.SELO
            jarjestys.Add(i)
        Next i

        ' Järjestys: ryhmä (valittaessa), pisteet, uusi selo, pelaajanumero
        jarjestys.Sort(Function(a As Integer, b As Integer)
                           If ryhmittain And ryhma(a) <> ryhma(b) Then Return ryhma(a).CompareTo(ryhma(b))
                           If pisteet(a) <> pisteet(b) Then Return pisteet(b).CompareTo(pisteet(a))
                           If uselo(a) <> uselo(b) Then Return uselo(b).CompareTo(uselo(a))
                           Return a.CompareTo(b)
                       End Function)

        ListBox1.Items.Clear()
        For i = 1 To pelaajaLkm
            ' Tietue i: SELONR = i:nneksi sijoittunut, muut kentät pelaajan i omat tiedot
            FileGet(6, pe, i)
            ' SELONR and PALKNR are inverse maps: with the ranking 2,3,1,4, record 1 gets SELONR 2
            ' and PALKNR 3.
            VE.SELONR = jarjestys(i - 1)
            VE.TULOS = pisteet(i)
            VE.SELO = pe.SELO
            VE.USELO = uselo(i)
            If pe.LKM = 0 Then VE.UUDETS = 1 Else VE.UUDETS = 0
            VE.PALKNR = jarjestys.IndexOf(i) + 1
            FilePut(11, VE, i)
        Next i
        For i = 1 To pelaajaLkm
            p = jarjestys(i - 1)
            FileGet(6, pe, p)
            ListBox1.Items.Add(String.Format("{0,3} {1} {2}{3} {4,5:0.0} {5,5} {6,5}",
                                             i, KIRJ(ryhma(p)), pe.NIMI, pe.SEURA, pisteet(p), pe.SELO, uselo(p)))
        Next i

        ki.VERTLAS = kierrosLaskuri
        FilePut(10, ki, 20)
        ' ki is reloaded with the round's own record after record 20 is written, so the grouping
        ' flag lands in that round without disturbing record 20.
        FileGet(10, ki, kierrosLaskuri)
        If ryhmittain Then ki.VERTLAS = 1 Else ki.VERTLAS = 2
        FilePut(10, ki, kierrosLaskuri)

        FileClose(6)
        FileClose(8)
        FileClose(10)
        FileClose(11)
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Me.Close()
    End Sub
End Class
