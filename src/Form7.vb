''' <summary>
''' Lists every player with their status for the round after kierrosLaskuri, and lets the user mark
''' the selected player as withdrawn, resting or back in play, depending on Form7Param. Load opens
''' the player file as channel 6 and the result file as channel 8, then builds one text row per
''' player into pelaajaList and the list box. Button1 rewrites result records through channel 8 and
''' patches the selected row. Result records are keyed as 1000 times the round plus the player
''' number.
''' </summary>
Public Class Form7
    Private apuRivi As String
    Private ohjeTxt As String
    Private pelnro As Integer
    Private kr As Integer
    Private Sub Form7_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim rivi As String
        ' This is set once, before the loop, so a TYYPPI other than 1 to 3 repeats the previous
        ' player's status text.
        Dim keskeytysTxt As String = " "
        ' For example, kierrosLaskuri 4 gives kr 5, so player 7's record for that round is 5007.
        kr = kierrosLaskuri + 1
        tiedPolku = hakemisto & "\PERUS." & tunnus
        FileOpen(6, tiedPolku, OpenMode.Random, , , Len(pe))
        tiedPolku = hakemisto & "\TULOS." & tunnus
        FileOpen(8, tiedPolku, OpenMode.Random, , , Len(tu))
        For i As Integer = 1 To pelaajaLkm
            FileGet(6, pe, i)
            ' The first three characters hold the right-aligned player number, which Button1 reads
            ' back.
            rivi = String.Format("{0,3}", pe.NRO) & " "
            rivi += pe.NIMI & pe.SEURA
            rivi += String.Format("{0,5}", pe.SELO)
            rivi += String.Format("{0,5}", pe.LKM)
            rivi += String.Format("{0,2}", pe.RYHNRO)
            FileGet(8, tu, 1000 * kr + i)
            If tu.TYYPPI = 1 Then keskeytysTxt = " mukana      "
            If tu.TYYPPI = 2 Then keskeytysTxt = " keskeyttänyt"
            If tu.TYYPPI = 3 Then keskeytysTxt = " huilaamassa "
            rivi = rivi & keskeytysTxt
            pelaajaList(i - 1) = rivi
        Next i
        ListBox1.Items.Clear()
        For i As Integer = 0 To pelaajaLkm - 1
            ListBox1.Items.Add(pelaajaList(i))
        Next i

        If Form7Param = "keskeytys" Then
            ohjeTxt = "Merkitse keskeyttänyt" & vbCrLf & "pelaaja"
        End If
        If Form7Param = "huilaus" Then
            ohjeTxt = "Merkitse seuraavalla" & vbCrLf
            ohjeTxt = ohjeTxt & "kierroksella huilaava pelaaja." & vbCrLf
            ohjeTxt = ohjeTxt & "Huilauskierrokseltaan pelaaja " & vbCrLf
            ohjeTxt = ohjeTxt & "saa puoli pistettä. " & vbCrLf
            ohjeTxt = ohjeTxt & "Pelaaja tulee automaattisesti" & vbCrLf
            ohjeTxt = ohjeTxt & "mukaan huilauksen jälkeiselle" & vbCrLf
            ohjeTxt = ohjeTxt & "kierrokselle."
        End If
        If Form7Param = "takaisin" Then
            ohjeTxt = "Merkitse uudestaan" & vbCrLf & "mukaan tuleva pelaaja"
        End If
        ' If Form7Param matches none of the modes, this line is the whole instruction.
        ohjeTxt = ohjeTxt & vbCrLf & "OK vie muutoksen talteen"
        Label2.Text = ohjeTxt
        Label3.Text = "( kierros " & CStr(kr) & " )"
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Dim keskeytysTxt As String = " "
        apuRivi = CStr(ListBox1.SelectedItem)
        Dim riviNum As Integer = ListBox1.SelectedIndex
        ' With no selection, nothing is written.
        If riviNum < 0 Then Exit Sub
        ' For example, a row starting "  7 " gives 7.
        pelnro = Val(Mid(apuRivi, 1, 3))

        If Form7Param = "keskeytys" Then
            keskeytysTxt = "keskeyttänyt"
            ' A withdrawal rewrites every round from kr to kierrosMaara, so the player stays out
            ' for the rest of the event.
            For i As Integer = kr To kierrosMaara
                FileGet(8, tu, 1000 * i + pelnro)
                tu.TYYPPI = 2
                tu.VARI = 0
                tu.TULOS = -10
                FilePut(8, tu, 1000 * i + pelnro)
            Next i
        End If
        If Form7Param = "huilaus" Then
            keskeytysTxt = "huilaamassa "
            ' A rest changes only round kr.
            FileGet(8, tu, 1000 * kr + pelnro)
            tu.TYYPPI = 3
            tu.VARI = 0
            tu.TULOS = -3
            FilePut(8, tu, 1000 * kr + pelnro)
        End If
        If Form7Param = "takaisin" Then
            keskeytysTxt = "mukana      "
            For i As Integer = kr To kierrosMaara
                FileGet(8, tu, 1000 * i + pelnro)
                tu.TYYPPI = 1
                tu.VARI = 0
                tu.TULOS = -10
                FilePut(8, tu, 1000 * i + pelnro)
            Next i
        End If
        ' This replaces the 12 characters from position 51 with the new status, so the visible row
        ' changes without rereading the file.
        Mid$(apuRivi, 51, 12) = keskeytysTxt
        ListBox1.Items(riviNum) = apuRivi
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    Private Sub Form7_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' The form's files close here.
        Button1.Enabled = True
        ' Both files stay open from Load until the form closes, by Button2 or the window's close box.
        FileClose(6)
        FileClose(8)
    End Sub
End Class
