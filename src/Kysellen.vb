''' <summary>
''' Takes one player typed in by hand, checks the fields and builds a fixed-column row in the layout
''' of the rating-list rows. The row is appended to the PELAAJAT file and to pelaajaList, keeping
''' pelaajaLkm in step, and the form then clears itself for the next entry.
''' </summary>
Public Class Kysellen

    Private Sub Kysellen_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Label6.Text = ""
        TextBox1.Select()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Dim pelaajaRivi, pelnimi, viestiPaate As String

        ' First and last names are joined by a space and trimmed on the left, so a missing first
        ' name leaves no leading space and two empty boxes give an empty name.
        pelnimi = LTrim(RTrim(TextBox1.Text) + " " + Trim(TextBox2.Text))
        viestiPaate = ""
        If pelnimi = "" Then viestiPaate = "Pelaajan nimi puuttuu"
        ' All failed checks are gathered into one message before returning, so the user sees every
        ' problem at once.
        If Trim(TextBox3.Text) = "" Then viestiPaate += vbCrLf + "Anna seuratieto tai maatunnus"
        If Val(TextBox4.Text) < 1 Or Val(TextBox4.Text) > 3100 Then viestiPaate += vbCrLf + "SELO-luku oltava välillä 1-3100"
        If viestiPaate <> "" Then
            MsgBox(viestiPaate)
            Exit Sub
        End If

        ' Sama 52 merkin rivi kuin Selolistalta: nimi 1-25, seura 26-33, SELO 35-38, pelit 39-44
        pelaajaRivi = StrDup(52, " ")
        Mid(pelaajaRivi, 1, 25) = pelnimi
        Mid(pelaajaRivi, 26, 8) = Trim(TextBox3.Text)
        ' Mid writes at most the stated width, so a name over 25 characters is cut off and shorter
        ' values leave the rest of the row as spaces; numbers are right-aligned, so a SELO of 987
        ' becomes " 987".
        Mid(pelaajaRivi, 35, 4) = String.Format("{0,4}", CInt(Val(TextBox4.Text)))
        Mid(pelaajaRivi, 39, 6) = String.Format("{0,6}", CInt(Val(TextBox5.Text)))

        If PelaajaJoListalla(pelaajaRivi) Then
            MsgBox("Pelaajan  " + pelaajaRivi + vbCrLf + "tiedot on jo tiedostossa, rivi ohitetaan.")
            Exit Sub
        End If

        tiedPolku = hakemisto + "\" + "PELAAJAT" + "." + tunnus
        FileOpen(1, tiedPolku, OpenMode.Append, OpenAccess.Default, OpenShare.Default)
        PrintLine(1, pelaajaRivi)
        FileClose(1)
        pelaajaLkm = pelaajaLkm + 1
        pelaajaList(pelaajaLkm - 1) = pelaajaRivi
        Label6.Text = "Pelaaja " + pelnimi + " on tallennettu." + vbCrLf +
                      "Pelaajien määrä tiedostossa on yhteensä " & pelaajaLkm

        TextBox1.Text = ""
        TextBox2.Text = ""
        TextBox3.Text = ""
        TextBox4.Text = ""
        TextBox5.Text = ""
        TextBox1.Select()
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Me.Close()
    End Sub
End Class
