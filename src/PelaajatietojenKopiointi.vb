Imports System.IO

Public Class PelaajatietojenKopiointi
    Private folderBrowserDialog1 As FolderBrowserDialog

    ''' <summary>
    ''' The source folder starts as the tournament's own folder and focus goes to the code box, so
    ''' usually only the earlier tournament's code needs typing.
    ''' </summary>
    Private Sub PelaajatietojenKopiointi_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        TextBox2.Text = hakemisto
        Label3.Text = ""
        TextBox1.Select()
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        folderBrowserDialog1 = New FolderBrowserDialog()
        ' Peruutus jättää hakemiston ennalleen
        If folderBrowserDialog1.ShowDialog() = DialogResult.OK Then
            TextBox2.Text = folderBrowserDialog1.SelectedPath
        End If
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Dim lahde, pelaajaRivi As String
        Dim uudet As New List(Of String)
        Dim lkm As Integer

        ' The source is named like the tournament's own player file: folder "C:\T" with code "VAN"
        ' gives "C:\T\PELAAJAT.VAN".
        lahde = TextBox2.Text + "\" + "PELAAJAT" + "." + TextBox1.Text
        If TextBox1.Text = "" Or Not File.Exists(lahde) Then
            MsgBox("Pelaajatiedostoa " + lahde + " ei löydy")
            Exit Sub
        End If
        ' All non-blank source lines are read into a list and file number 1 is closed before the
        ' same number is reopened for the tournament's file.
        FileOpen(1, lahde, OpenMode.Input)
        Do While Not EOF(1)
            pelaajaRivi = LineInput(1)
            If pelaajaRivi.Trim <> "" Then uudet.Add(pelaajaRivi)
        Loop
        FileClose(1)

        ' The current tournament's players are reloaded before the duplicate checks run against
        ' them.
        LuePelaajat()
        lkm = 0
        tiedPolku = hakemisto + "\" + "PELAAJAT" + "." + tunnus
        ' Append mode keeps the existing entries, and copied lines go to the end.
        FileOpen(1, tiedPolku, OpenMode.Append, OpenAccess.Default, OpenShare.Default)
        For Each pelaajaRivi In uudet
            ' Sama päällekkäisyyden tarkistus kuin Selolistalta: nimi + seura (33 merkkiä)
            If Not PelaajaJoListalla(pelaajaRivi) Then
                PrintLine(1, pelaajaRivi)
                lkm = lkm + 1
                ' pelaajaLkm and pelaajaList grow with each appended line, while lkm counts only
                ' this copy.
                pelaajaLkm = pelaajaLkm + 1
                pelaajaList(pelaajaLkm - 1) = pelaajaRivi
            End If
        Next
        FileClose(1)
        ' The report gives both the count copied now and the new total; with VAN holding three
        ' players of whom one is already entered, it says 2 copied.
        Label3.Text = "Tiedostosta " + lahde + vbCrLf + "kopioitiin " & lkm & " pelaajaa," + vbCrLf +
                      "pelaajia on nyt yhteensä " & pelaajaLkm
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Me.Close()
    End Sub
End Class
