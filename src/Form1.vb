' Starts a tournament session: the user gives a tournament id and a directory, then chooses one of
' three task groups that opens Form2, Form3 or Form4. Button1 checks that the KILPAILU file for
' the id exists and reads record 20 into ki through file number 10. From that record it sets the
' round count and title, and locks the id, directory and certain Form2 menu items. The radio
' buttons only set flags, which Button1 reads later.
Imports TasaseloW.Module1
Imports System.IO
Public Class Form1
    ''' <summary>
    ''' After any radio button change, only one of these three flags is True. Until one is chosen
    ''' all stay False, and Button1 opens no form.
    ''' </summary>
    Public perusToimet As Boolean = False
    Public kierroksenToimet As Boolean = False
    Public loppuToimet As Boolean = False
    Private folderBrowserDialog1 As FolderBrowserDialog

    ''' <summary>
    ''' TextBox2 is filled only after EtsiKayttoHakemisto has run, so it shows the directory that
    ''' call leaves in hakemisto.
    ''' </summary>
    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        TulostusMarginaalit()
        EtsiKayttoHakemisto()
        TextBox2.Text = hakemisto
        TextBox1.Text = ""
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        End
    End Sub

    Private Sub RadioButton1_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton1.CheckedChanged
        perusToimet = True
        kierroksenToimet = False
        loppuToimet = False
    End Sub

    Private Sub RadioButton2_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton2.CheckedChanged
        kierroksenToimet = True
        perusToimet = False
        loppuToimet = False
    End Sub

    Private Sub RadioButton3_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton3.CheckedChanged
        loppuToimet = True
        perusToimet = False
        kierroksenToimet = False
    End Sub

    ''' <summary>
    ''' If the id is empty, no file is read, but Form2 can still open.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Dim virheilmo As String
        tunnus = TextBox1.Text
        hakemisto = TextBox2.Text
        If tunnus <> "" Then ' Turnauksen tietojen hakeminen, jos tunnus on syötetty
            ' For example, hakemisto "C:\T" and tunnus "ABC" give the path "C:\T\KILPAILU.ABC".
            If Not File.Exists(hakemisto & "\KILPAILU." & tunnus) Then
                MsgBox("Turnauksen " & tunnus & " perustietoja ei löydy hakemistosta " & vbNewLine & hakemisto)
                Exit Sub
            Else
                ' Locks the id and directory so they cannot change once the tournament is chosen.
                TextBox1.Enabled = False
                TextBox2.Enabled = False
                Button3.Enabled = False
                Form2.PerustiedotToolStripMenuItem.Enabled = False
                Form2.PelaajatiedotKopioidaanToolStripMenuItem.Enabled = False
            End If
            ' Jos perustiedot on annettu, niin käyttäjän ei pidä voida muuttaa niitä 
            If File.Exists(hakemisto & "\PERUS." & tunnus) Then
                Form2.SelolistaltaToolStripMenuItem.Enabled = False
                Form2.KysellenToolStripMenuItem.Enabled = False
            End If
            tiedPolku = hakemisto & "\KILPAILU." & tunnus ' tiedoston polku
            Try
                ' The record length is Len(ki), so FileGet reads record 20 as one ki structure. A
                ' file that does not match that layout fails here.
                FileOpen(10, tiedPolku, OpenMode.Random,,, Len(ki)) ' ki on kilpailutietue 
                FileGet(10, ki, 20)
            Catch   ' Tiedostot voivat olla vanhan version tiedostot
                virheilmo = "Turnauksen tiedostot eivät ole yhteensopivia" & vbNewLine &
"tämän ohjelmaversion kanssa." & vbNewLine &
"Joudut suorittamaan turnauksen perustamisen, " & vbNewLine &
"toiselle tunnukselle, jonne voit kopioida pelaajatiedot." & vbNewLine &
"Ohjelman suoritus lopetetaan."
                MsgBox(virheilmo)
                ' The file is closed before End stops the program.
                FileClose(10)
                End
            End Try
            ' These values are read only when FileGet succeeded.
            kierrosMaara = ki.KIERM ' Kierrosten lukumäärä
            otsikko = ki.KILPNIMI
            FileClose(10)
        End If
        ' The directory is saved whenever its box is non-empty, even without an id.
        If TextBox2.Text <> "" Then TalletaKayttoHakemisto() ' Lisää polku listaan
        If perusToimet Then  ' Avataan Form2, jos valittu
            Form2.BringToFront()
            Form2.Show()
        End If
        ' Example: with RadioButton2 chosen and an empty id, a message appears and Form3 stays
        ' closed.
        If (kierroksenToimet Or loppuToimet) And tunnus = "" Then
            MsgBox("Turnauksen tunnus puuttuu!")
        Else
            If kierroksenToimet Then ' Avataan Form3, jos valittu
                Form3.BringToFront()
                Form3.Show()
            End If
            If loppuToimet Then ' Avataan Form4, jos valittu
                Form4.BringToFront()
                Form4.Show()
            End If
        End If
    End Sub


    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        ' A new dialog is created on each click. Cancel leaves hakemisto unchanged.
        folderBrowserDialog1 = New FolderBrowserDialog()

        Dim res = folderBrowserDialog1.ShowDialog()

        If res = DialogResult.OK Then
            hakemisto = folderBrowserDialog1.SelectedPath
            TextBox2.Text = hakemisto
        End If
    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        ' ohjeen avaus
        If File.Exists(ohjelmaHakemisto & "\TasaseloW.chm") Then
            ' Process.Start opens the help file with the program associated with its file type.
            Process.Start(ohjelmaHakemisto & "\TasaseloW.chm")
        Else
            MsgBox("Ohjetiedostoa ei löydy" & vbNewLine &
                "Ohjetiedosto TasaseloW.chm pitää sijaita hakemistossa" & vbNewLine & ohjelmaHakemisto)
        End If
    End Sub

End Class
