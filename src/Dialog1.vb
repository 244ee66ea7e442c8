''' <summary>
''' Creates a new tournament from the entered id, title, round count and directory. It validates the
''' input, creates the directory if needed, then creates an empty player file and a random-access
''' tournament file, both named with the id as extension. It reports each failure through a code in
''' luontiOk. Only when every step succeeds does it write the basic record, lock the id and
''' directory fields on Form1 and enable the next menu steps on Form2. Results pass through shared
''' variables such as tunnus, hakemisto, kierrosMaara, tiedPolku and ki.
''' </summary>
Public Class Dialog1
    Private Sub Dialog1_Load(sender As Object, e As EventArgs) Handles Me.Load
        TextBox1.Select()
        TextBox4.Text = hakemisto
        Label5.Text = ""
    End Sub
    Private Sub OK_Button_Click(sender As Object, e As EventArgs) Handles OK_Button.Click
        Me.DialogResult = DialogResult.OK
        tunnus = TextBox1.Text
        otsikko = TextBox2.Text
        kiermax = TextBox3.Text
        ' Val reads only the leading number, so "12x" gives 12 and an empty box gives 0, which
        ' then fails the 3–15 check; CInt rounds, so "3.6" becomes 4.
        kierrosMaara = CInt(Val(kiermax))
        hakemisto = TextBox4.Text
        TalletaKayttoHakemisto()
        Dim msgteksti As String
        ' 0 means every creation step succeeded. Any other value skips creating the tournament
        ' file and writing its record.
        Dim luontiOk As Integer = 0
        ' Or evaluates every operand.
        If tunnus = "" Or hakemisto = "" Or otsikko = "" Or kiermax = "" Or kierrosMaara < 3 Or kierrosMaara > 15 Then
            msgteksti = "Anna uudelle turnaukselle kaikki tiedot"
            If kierrosMaara < 3 Or kierrosMaara > 15 Then msgteksti = msgteksti & vbCrLf & "Kierrosmäärä pitää olla välillä 3-15"
            MsgBox(msgteksti) : Exit Sub
        End If
        If Not System.IO.Directory.Exists(hakemisto) Then
            Try
                System.IO.Directory.CreateDirectory(hakemisto)
            Catch ex As Exception
                MsgBox("Hakemiston Luonti epäonnistui")
                luontiOk = 1
            End Try
        End If
        tiedPolku = hakemisto & "\" & "PELAAJAT" & "." & tunnus
        If System.IO.File.Exists(tiedPolku) = True Then
            ' An existing player file with this id also blocks creation, so ids cannot be reused
            ' in the same directory.
            MsgBox("Pelaajatiedosto " & tiedPolku & " on jo olemassa") : luontiOk = 2
        Else
            'pelaajatiedostoa ei ole vielä olemassa
            Dim fs As System.IO.FileStream
            Try 'pelaajatiedoston luonti
                fs = System.IO.File.Create(tiedPolku)
                ' Closing at once leaves an empty file and releases the handle.
                fs.Close()
            Catch ex As Exception
                MsgBox("Tiedoston " & tiedPolku & " luonti epäonnistui") : luontiOk = 2
            End Try
        End If
        ' tiedPolku now holds the tournament path, which the success message shows.
        tiedPolku = hakemisto & "\" & "KILPAILU" & "." & tunnus
        If System.IO.File.Exists(tiedPolku) = True Then
            MsgBox("Turnaustiedosto " & tiedPolku & " on jo olemassa") : luontiOk = 4
        ElseIf luontiOk = 0 Then
            'Turnaustiedoston luonti, vain jos aiemmat vaiheet onnistuivat
            Try
                ' Random mode creates the missing file with records of Len(ki) bytes; file number
                ' 10 must match the FilePut and FileClose below.
                FileOpen(10, tiedPolku, OpenMode.Random, , , Len(ki))
            Catch ex As Exception
                MsgBox("Tiedoston " & tiedPolku & " luonti epäonnistui") : luontiOk = 4
            End Try
        End If
        If luontiOk = 0 Then
            AlustaTYP10()
            ki.TUNNUS = tunnus : ki.KIERM = kierrosMaara : ki.KILPNIMI = otsikko
            ' Record 20 starts 19 × Len(ki) bytes into the file.
            FilePut(10, ki, 20) 'kierroksille numerot
            FileClose(10)
            msgteksti = "Turnauksen perustiedot on talletettu tiedostoon" & vbCrLf & tiedPolku
            Label5.Text = msgteksti
            ' Locks the id and directory on Form1 so later steps keep using the tournament just
            ' created.
            Form1.TextBox1.Text = tunnus
            Form1.TextBox2.Text = hakemisto
            Form1.TextBox1.Enabled = False
            Form1.TextBox2.Enabled = False
            Form1.Button3.Enabled = False
            Me.OK_Button.Enabled = False
            Form2.PerustiedotToolStripMenuItem.Enabled = False
            Form2.IlmoittautuminenToolStripMenuItem.Enabled = True
            Form2.TiedostojenLuontiToolStripMenuItem.Enabled = True
            Form2.ParametritToolStripMenuItem.Enabled = True
            Form2.RyhmäkootToolStripMenuItem.Enabled = True
            Exit Sub
        Else : MsgBox("Anna turnaukselle uusi tunnus") : Exit Sub
        End If
    End Sub
    Dim folderBrowserDialog1 As FolderBrowserDialog
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        folderBrowserDialog1 = New FolderBrowserDialog
        Dim result As DialogResult = folderBrowserDialog1.ShowDialog()
        ' Cancelling keeps the directory shown before.
        If result <> DialogResult.OK Then Exit Sub
        ' hakemisto is set here already, but OK reads it again from TextBox4.
        hakemisto = folderBrowserDialog1.SelectedPath
        TextBox4.Text = hakemisto
    End Sub
    Private Sub Cancel_Button_Click(sender As Object, e As EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub
End Class
