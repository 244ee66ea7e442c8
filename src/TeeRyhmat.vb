''' <summary>
''' Lists the tournament's players and lets the user mark rows that split them into groups. On load,
''' or on Button3, it reads pelaajaLkm player records from the PERUS file into fixed-width lines in
''' pelaajaList and ListBox1, then zeroes VERTLAS in record 20 of the KILPAILU file. Button1 turns
''' the marked rows into group bounds and passes them to MuodostaRyhmat.
''' </summary>
Public Class TeeRyhmat
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load, Button3.Click
        Dim i As Integer
        Dim txt As String
        If Not IO.File.Exists(hakemisto & "\" & "PERUS." & tunnus) Then
            MsgBox("Turnauksen " & tunnus & " perustietoja ei löydy hakemistosta " & vbCrLf & hakemisto)
            Exit Sub
        End If
        tiedPolku = hakemisto & "\" & "PERUS." & tunnus
        ' The record length is Len(pe), so record i is the i-th player.
        FileOpen(6, tiedPolku, OpenMode.Random, , , Len(pe))
        For i = 1 To pelaajaLkm
            FileGet(6, pe, i)
            ' NRO is right-aligned to width 3, which Button1 reads back with Mid(...,1,3); for
            ' example, 7 becomes "  7 ".
            txt = String.Format("{0,3}", pe.NRO) & " "
            txt = txt & pe.NIMI
            txt = txt & pe.SEURA
            txt = txt & String.Format("{0,5}", pe.SELO)
            txt = txt & String.Format("{0,5}", pe.LKM)
            pelaajaList(i - 1) = txt
        Next i
        For i = 0 To pelaajaLkm - 1
            ListBox1.Items.Add(pelaajaList(i))
        Next i
        FileClose(6)

        tiedPolku = hakemisto & "\" & "KILPAILU." & tunnus
        FileOpen(10, tiedPolku, OpenMode.Random, , , Len(ki))
        FileGet(10, ki, 20)
        ki.VERTLAS = 0
        FilePut(10, ki, 20)
        FileClose(10)

    End Sub
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' ryhma holds one bound for each marked row and one for the last group.
        Dim ryhma(ListBox1.SelectedItems.Count) As Integer, ir As Integer, kor As Integer

        ir = ListBox1.SelectedItems.Count + 1
        For kor = 0 To ir - 2
            ' Val of the first three characters recovers the player number, so "  7 Name..." gives
            ' 7.
            ryhma(kor) = Val(Mid(ListBox1.SelectedItems(kor), 1, 3))
        Next kor
        ' With no rows marked, ir is 1 and the only bound is pelaajaLkm.
        ryhma(ir - 1) = pelaajaLkm
        MuodostaRyhmat(ir, ryhma)
        Me.Close()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub
End Class
