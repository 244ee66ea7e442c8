Public Class ParametrienAntaminen
    ' Lomakkeella voit muuttaa joukkueliigan laskentakerrointa ja turnaustaulun onnistuneen parin
    ' muodustamiseen vaikuttavia kriteerejä.
    Dim skerroin As Integer
    ' Selokerroin: joukkueliigassa yleensä 100. Arvolla 20 on korostettu ikäryhmän sisäistä
    ' suoritusjärjestystä, arvolla 300 taas heikoimpien suojaamista ylikenttien väliseskää eroa vastaan.
    Private Sub ParametrienAntaminen_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Label4.Text = ""
        If parienVariEhto = True Then CheckBox1.Checked = True
        If testaus = True Then CheckBox2.Checked = True
        tiedPolku = hakemisto + "\KILPAILU." + tunnus
        FileOpen(10, tiedPolku, OpenMode.Random, , , Len(ki))
        FileGet(10, ki, 20)
        skerroin = ki.KERROIN
        seloKerroin = skerroin
        ' The stored coefficient is added as an extra item so a value outside the presets still
        ' shows; it may duplicate a preset.
        ComboBox1.Items.Add(seloKerroin)
        ' Selecting it raises TextChanged, which loads skerroin.
        ComboBox1.SelectedIndex = ComboBox1.Items.Count - 1
        TAPA = ki.TAPA ' Määrätään parien laskentatapa
        FileClose(10)
        ' With any other stored TAPA neither option is checked, and OK saves it back unchanged.
        If TAPA = 1 Then RadioButton1.Checked = True
        If TAPA = -1 Then RadioButton2.Checked = True

    End Sub

    Private Sub ComboBox1_TextChanged(sender As Object, e As EventArgs) Handles ComboBox1.TextChanged
        ' Val gives 0 for non-numeric text, and a number beyond 0-301 is cut to 0 or 301, so
        ' that no length of input overflows the Integer; OK rejects all of them as out of range.
        skerroin = CInt(Math.Max(0, Math.Min(Val(ComboBox1.Text), 301)))
    End Sub

    ''' <summary>
    ''' Takes effect at once, without OK, and is never written to the file.
    ''' </summary>
    Private Sub CheckBox1_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox1.CheckedChanged
        If CheckBox1.Checked = True Then
            parienVariEhto = True
        Else
            parienVariEhto = False
        End If
    End Sub

    Private Sub CheckBox2_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox2.CheckedChanged
        If CheckBox2.Checked = True Then
            ' Tällä kertaa sovellusta suoritetaan testaus-asetuksilla
            testaus = True
        Else
            testaus = False
            Form2.PelaajatiedotKopioidaanToolStripMenuItem.Enabled = False ' käyttöliittymä palautetaan
            ' normaaliasetuksille, jolloin pelaajien tietojen kopiointi ja tuloksien viennin laajentaminen kaikille suljetaan
        End If

    End Sub

    Private Sub RadioButton1_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton1.CheckedChanged
        ' Parien Taphak laskenta suoritetaan tasapeli=1/2 -menetelmää käyttäen
        TAPA = 1
    End Sub

    Private Sub RadioButton2_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton2.CheckedChanged
        ' Parien Taphak-lasketa suoritetaan tasapeli=1 -menetelmää käyttäen
        TAPA = -1
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' Suoritetaan uudet parametriasetukset
        If skerroin < 20 Or skerroin > 300 Then
            MsgBox("Selokerroin oltava välillä 20-300")
            Return
        End If
        tiedPolku = hakemisto + "\KILPAILU." + tunnus
        FileOpen(10, tiedPolku, OpenMode.Random, , , Len(ki))
        ' Reading the record first keeps its other fields; only KERROIN and TAPA change.
        FileGet(10, ki, 20)
        ki.KERROIN = skerroin
        ' The session coefficient follows the list only on save.
        seloKerroin = skerroin
        ki.TAPA = TAPA
        FilePut(10, ki, 20)
        FileClose(10) ' sulkee kilpailutietoja sisältävän tiedoston
        Label4.Text = "Parametritiedot" + vbCrLf + " on talletettu"
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        ' Palataan suorittamaan testaus-ohjelmavalikon valintoja
        Me.Close()
    End Sub

End Class
