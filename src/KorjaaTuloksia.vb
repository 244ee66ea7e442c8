''' <summary>
''' Lets the user correct the results and colours of one round. On load it reads the round's pairs
''' from PARIT into korpar, player names from PERUS and each white player's stored TULOS code, and
''' shows one grid row per pair. Buttons and the combo box overwrite the result text of the selected
''' row, and Button6 swaps that pair's colours in korpar. Saving turns each row's text back into
''' numeric codes, writes them for both players, rewrites the pair's colours, then calls
''' SelojenLaskenta, clears VERTLAS in KILPAILU and calls ParTyo1 and TeeTilannetaulukko. Grid row i
''' is always taken to be korpar row i.
''' </summary>
Public Class KorjaaTuloksia
    ''' <summary>
    ''' Grid row that the result buttons, combo box and colour swap act on; it is set to 0 on load
    ''' and follows row entry and cell clicks.
    ''' </summary>
    Dim valitturivi As Integer
    Dim annetutTulokset() As String
    Dim KR As Integer
    ''' <summary>
    ''' Rows are indexed from 0, one per pair: column 0 is the white player's number, column 1 the
    ''' black player's, and column 2 the pair number that locates its PARIT record.
    ''' </summary>
    Dim korpar(,) As Integer

    Public Sub KorjaaTuloksia_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        DataGridView1.Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right
        GroupBox1.Anchor = AnchorStyles.Bottom
        ' *** Otsikko ja kierrosnumero ***
        KR = Form8Param
        Label1.Text = otsikko & "   Kierroksen  " & KR & "  tietojen korjaus"
        Label3.Text = ""
        ' *** Avataan ja tuodaan tarvittavat tiedostot ***
        tiedPolku = hakemisto & "\TULOS." & tunnus
        FileOpen(8, tiedPolku, OpenMode.Random, , , Len(tu))
        tiedPolku = hakemisto & "\PERUS." & tunnus
        FileOpen(6, tiedPolku, OpenMode.Random, , , Len(pe))
        tiedPolku = hakemisto & "\KILPAILU." & tunnus
        FileOpen(10, tiedPolku, OpenMode.Random, , , Len(ki))
        ' The KILPAILU record for this round supplies KP, which sizes korpar and bounds every loop
        ' over pairs in this form.
        FileGet(10, ki, KR)
        KP = ki.KPLKM
        FileClose(10)
        ReDim korpar(KP, 2)
        tiedPolku = hakemisto & "\PARIT." & tunnus
        FileOpen(9, tiedPolku, OpenMode.Random, , , Len(pa))
        For I As Integer = 1 To KP
            ' Pair and result records are found at 1000 times the round plus a number, so for
            ' round 3 pair 5 is record 3005.
            FileGet(9, pa, 1000 * KR + I)
            korpar(I - 1, 0) = pa.VALKEA
            korpar(I - 1, 1) = pa.MUSTA
            korpar(I - 1, 2) = pa.NRO
        Next
        FileClose(9)
        For I As Integer = 1 To KP
            Dim valkea As Integer
            Dim pelaajatunniste, valkeanNimi, mustanNimi As String
            Dim musta As Integer
            valkea = korpar(I - 1, 0)
            musta = korpar(I - 1, 1)
            FileGet(6, pe, valkea)
            valkeanNimi = pe.NIMI
            FileGet(6, pe, musta)
            mustanNimi = pe.NIMI
            ' Haetaan tulos
            FileGet(8, tu, 1000 * KR + valkea)
            Dim tultkst As String
            If tu.TULOS = 10 Then
                tultkst = "1-0"
            ElseIf tu.TULOS = 5 Then
                tultkst = "½-½"
            ElseIf tu.TULOS = 0 Then
                tultkst = "0-1"
            ElseIf tu.TULOS = -1 Then
                tultkst = "V-L"
            ElseIf tu.TULOS = -2 Then
                tultkst = "L-V"
            ElseIf tu.TULOS = -3 Then
                tultkst = "X-X"
            ElseIf tu.TULOS = -4 Then
                tultkst = "Y-Y"
            Else
                tultkst = ""
            End If
            Dim tulosrivitunniste As String
            ' Pair numbers are padded to width 2 and player numbers to width 3, so player 7
            ' appears as "  7".
            tulosrivitunniste = String.Format("{0,2}", I)
            pelaajatunniste = String.Format("{0,3}", valkea) & " " & valkeanNimi & "  -  "
            pelaajatunniste = pelaajatunniste & String.Format("{0,3}", musta) & " " & mustanNimi
            DataGridView1.Rows.Add(tulosrivitunniste, pelaajatunniste, tultkst)
        Next I    ' parin numero
        FileClose(6)
        FileClose(8)
        valitturivi = 0
    End Sub

    Private Sub DataGridView1_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellClick
        If e.RowIndex >= 0 Then
            ' Header clicks report row index -1, which is ignored so valitturivi stays a valid
            ' row.
            valitturivi = e.RowIndex
        End If
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        DataGridView1(2, valitturivi).Value = "1-0"
    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        DataGridView1(2, valitturivi).Value = "½-½"
    End Sub

    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        DataGridView1(2, valitturivi).Value = "0-1"
    End Sub

    Private Sub DataGridView1_RowEnter(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.RowEnter
        valitturivi = e.RowIndex
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Dim vatulos, mutulos As Integer
        ' Results are collected from column 2 before any file is opened; each row's text then
        ' decides the codes for pair I.
        ReDim annetutTulokset(KP)
        For I As Integer = 0 To KP - 1
            annetutTulokset(I) = CStr(DataGridView1(2, I).Value)
        Next
        tiedPolku = hakemisto & "\TULOS." & tunnus
        FileOpen(8, tiedPolku, OpenMode.Random, , , Len(tu))
        tiedPolku = hakemisto & "\PARIT." & tunnus
        FileOpen(9, tiedPolku, OpenMode.Random, , , Len(pa))
        ' Codes are set for white then black: 1-0 gives 10 and 0, a draw 5 and 5, V-L gives -1 and
        ' -2 and L-V the mirror. An empty or unrecognised cell stores -10 for both players.
        For I As Integer = 0 To KP - 1
            If annetutTulokset(I) = "1-0" Then
                vatulos = 10
                mutulos = 0
            ElseIf annetutTulokset(I) = "½-½" Then
                vatulos = 5
                mutulos = 5
            ElseIf annetutTulokset(I) = "0-1" Then
                vatulos = 0
                mutulos = 10
            ElseIf annetutTulokset(I) = "V-L" Then
                vatulos = -1
                mutulos = -2
            ElseIf annetutTulokset(I) = "L-V" Then
                vatulos = -2
                mutulos = -1
            ElseIf annetutTulokset(I) = "X-X" Then
                vatulos = -3
                mutulos = -3
            ElseIf annetutTulokset(I) = "Y-Y" Then
                vatulos = -4
                mutulos = -4
            Else
                vatulos = -10
                mutulos = -10
            End If
            Dim vanro As Integer
            vanro = korpar(I, 0)
            ' Each TULOS record is read before it is written so its other fields are kept; VARI
            ' becomes 1 for white and 2 for black.
            FileGet(8, tu, 1000 * KR + vanro)
            tu.TULOS = vatulos
            tu.VARI = 1
            FilePut(8, tu, 1000 * KR + vanro)
            Dim munro As Integer
            munro = korpar(I, 1)
            FileGet(8, tu, 1000 * KR + munro)
            tu.TULOS = mutulos
            tu.VARI = 2
            FilePut(8, tu, 1000 * KR + munro)
            Dim pariNumero As Integer
            pariNumero = korpar(I, 2)
            ' Writing korpar's current colours into the PARIT record is what stores a swap made
            ' with Button6.
            FileGet(9, pa, 1000 * KR + pariNumero)
            pa.VALKEA = korpar(I, 0)
            pa.MUSTA = korpar(I, 1)
            FilePut(9, pa, 1000 * KR + pariNumero)
        Next I
        FileClose(8)
        FileClose(9)
        ' Lasketaan seloluvut uudestaan ja päivitetään statustiedostoon
        SelojenLaskenta(KR)
        Label3.Text = "Kierroksen  " & KR & "  tulokset on korjattu" & Chr(13) & Chr(10) & "ja selot laskettu uudestaan kierrokselle " & (KR + 1)
        tiedPolku = hakemisto & "\KILPAILU." & tunnus
        FileOpen(10, tiedPolku, OpenMode.Random, , , Len(ki))
        ' VERTLAS is cleared both in this round's record and in record 20, before the tables are
        ' rebuilt.
        FileGet(10, ki, KR)
        ki.VERTLAS = 0    ' merkitään näin, että ei ole voinut vielä vertailla tuloksia
        FilePut(10, ki, KR)
        FileGet(10, ki, 20)
        ki.VERTLAS = 0            ' ... mutta seuraavan pelipäivän osalta
        FilePut(10, ki, 20)
        FileClose(10)
        ParTyo1()
        TeeTilannetaulukko()
    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox1.SelectedIndexChanged
        ' Only indices 0 to 3 change the cell; any other index, such as -1 when the selection is
        ' cleared, leaves it as it is.
        Select Case ComboBox1.SelectedIndex
            Case 0
                DataGridView1(2, valitturivi).Value = "V-L"
            Case 1
                DataGridView1(2, valitturivi).Value = "L-V"
            Case 2
                DataGridView1(2, valitturivi).Value = "X-X"
            Case 3
                DataGridView1(2, valitturivi).Value = "Y-Y"
        End Select
    End Sub

    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click
        Dim vaihto As Integer
        ' The swap touches only korpar and the displayed names; the result text stays as it was,
        ' and nothing reaches the files until Button1 saves.
        vaihto = korpar(valitturivi, 0)
        korpar(valitturivi, 0) = korpar(valitturivi, 1)
        korpar(valitturivi, 1) = vaihto
        Dim valkeanNimi, mustanNimi, pelaajatunniste As String
        Dim valkea, musta As Integer
        valkea = korpar(valitturivi, 0)
        musta = korpar(valitturivi, 1)
        tiedPolku = hakemisto & "\PERUS." & tunnus
        FileOpen(6, tiedPolku, OpenMode.Random, , , Len(pe))
        FileGet(6, pe, valkea)
        valkeanNimi = pe.NIMI
        FileGet(6, pe, musta)
        mustanNimi = pe.NIMI
        FileClose(6)
        pelaajatunniste = String.Format("{0,3}", valkea) & " " & valkeanNimi & "  -  "
        pelaajatunniste = pelaajatunniste & String.Format("{0,3}", musta) & " " & mustanNimi
        DataGridView1(1, valitturivi).Value = pelaajatunniste
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        Me.Close()
    End Sub
End Class
