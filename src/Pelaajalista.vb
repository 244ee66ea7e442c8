Imports System.IO

Public Class Pelaajalista

    Private Sub Pelaajalista_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The list is refilled from the PELAAJAT file each time the form opens, so it shows
        ' changes made in other forms.
        LuePelaajat()
        ListBox1.Items.Clear()
        For i As Integer = 0 To pelaajaLkm - 1
            ListBox1.Items.Add(pelaajaList(i))
        Next i
        Label2.Text = "Pelaajia on " & pelaajaLkm
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' Ilmoittautuneita voi poistaa vain, kun turnauksen tiedostoja ei ole muodostettu
        If File.Exists(hakemisto + "\" + "PERUS." + tunnus) Then
            MsgBox("Turnauksen tiedostot on jo muodostettu," + vbCrLf +
                   "pelaajia ei voi poistaa (katso Turnauksen uusi aloitus).")
            Exit Sub
        End If
        If ListBox1.SelectedItems.Count = 0 Then Exit Sub
        If MsgBox("Poistetaanko valitut pelaajat?", MsgBoxStyle.YesNo + MsgBoxStyle.Critical + MsgBoxStyle.DefaultButton2) <> MsgBoxResult.Yes Then
            Exit Sub
        End If
        ' Removing the selected item shrinks the selection, so the loop ends once every selected
        ' row is gone.
        While ListBox1.SelectedItems.Count > 0
            ListBox1.Items.Remove(ListBox1.SelectedItem)
        End While

        tiedPolku = hakemisto + "\" + "PELAAJAT" + "." + tunnus
        ' The file is rewritten from the remaining list items and read back with LuePelaajat, so
        ' pelaajaList and pelaajaLkm match the file again.
        FileOpen(1, tiedPolku, OpenMode.Output)
        For Each rivi As String In ListBox1.Items
            PrintLine(1, rivi)
        Next
        FileClose(1)
        LuePelaajat()
        Label2.Text = "Pelaajia on " & pelaajaLkm
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Me.Close()
    End Sub
End Class
