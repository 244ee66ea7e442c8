Imports System.Reflection

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Testien apu: vastaa modaalisiin ikkunoihin (MsgBox, kansion valinta, ShowDialog) testin
''' antamin vastauksin ja tekee turnauksen ohjelman omilla lomakkeilla.
''' </summary>
Public Module Apu
    ''' <summary>Ohjelman lomakkeiden oletusinstanssit (My.Forms).</summary>
    Friend ReadOnly Property F As Global.TasaseloW.My.MyProject.MyForms
        Get
            Return Global.TasaseloW.My.MyProject.Forms
        End Get
    End Property
    ''' <summary>
    ''' Every message text seen by the timer, and the text of any exception thrown by a delegate
    ''' answer, is appended here so tests can assert on Viestit.Last().
    ''' </summary>
    Public Viestit As New List(Of String)
    ''' <summary>
    ''' Answers wait here in call order; each visible modal form consumes one, or Nothing when the
    ''' queue is empty.
    ''' </summary>
    Private ReadOnly vastaukset As New Queue(Of Object)
    ''' <summary>
    ''' A WinForms Timer ticks on the UI thread, including inside a modal dialog's message loop,
    ''' which is how answers reach dialogs that block the calling test.
    ''' </summary>
    Private WithEvents ajastin As Timer

    ''' <summary>
    ''' Seuraavien modaalisten ikkunoiden vastaukset järjestyksessä: MsgBoxResult viestille,
    ''' kansion polku (tai Nothing = peruutus) kansion valinnalle, Sub(lomake As Form) omalle
    ''' lomakkeelle. Viesti, jolle ei ole vastausta, kuitataan OK:lla.
    ''' </summary>
    Public Sub Vastaa(ParamArray v() As Object)
        ' Vastaa(Nothing) arrives as a Nothing array; it is turned into one queued Nothing so the
        ' next dialog still takes its default answer.
        If v Is Nothing Then v = {Nothing}
        For Each x In v
            vastaukset.Enqueue(x)
        Next
    End Sub

    Private Sub Ajastin_Tick(sender As Object, e As EventArgs) Handles ajastin.Tick
        ' The open forms are copied to a list first, because answering a form closes it and
        ' changes Application.OpenForms during the loop.
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            If Not f.Modal Or Not f.Visible Then Continue For
            Dim v As Object = If(vastaukset.Count > 0, vastaukset.Dequeue(), Nothing)
            Dim teksti = f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
            Dim omistaja = f.GetType().GetField("owner", BindingFlags.NonPublic Or BindingFlags.Instance)
            ' A delegate answer drives the form itself, and its exceptions are logged instead of
            ' escaping from the timer event.
            If TypeOf v Is [Delegate] Then
                Try
                    CType(v, [Delegate]).DynamicInvoke(f)
                Catch ex As Exception
                    Viestit.Add(ex.ToString)
                End Try
            ElseIf teksti IsNot Nothing Then
                Viestit.Add(CStr(teksti.GetValue(f)))
                ' MsgBoxResult and DialogResult share numeric values, so MsgBoxResult.Yes becomes
                ' DialogResult.Yes; setting DialogResult ends the modal loop.
                f.DialogResult = If(v Is Nothing, DialogResult.OK, CType(CInt(v), DialogResult))
            ElseIf omistaja IsNot Nothing AndAlso TypeOf omistaja.GetValue(f) Is FolderBrowserDialog Then
                If v IsNot Nothing Then CType(omistaja.GetValue(f), FolderBrowserDialog).SelectedPath = CStr(v)
                ' A path answer is written into the folder dialog and confirmed, while a Nothing
                ' answer cancels it.
                f.DialogResult = If(v Is Nothing, DialogResult.Cancel, DialogResult.OK)
            Else
                ' A modal form of no recognised kind is closed, and its answer is spent.
                f.Close()
            End If
        Next
    End Sub

    ''' <summary>Tyhjä lähtötilanne: uusi hakemisto, ei tunnusta, vastausjono tyhjä.</summary>
    Public Function Alusta() As String
        ' Forms left from an earlier test are closed and every open file number is released, so
        ' each test starts from the same state.
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            f.Close()
        Next
        FileClose()
        vastaukset.Clear()
        Viestit.Clear()
        If ajastin IsNot Nothing Then ajastin.Dispose()
        ' The timer is recreated for each test so that only one timer polls at 20 ms.
        ajastin = New Timer With {.Interval = 20}
        ajastin.Start()
        EtsiKayttoHakemisto()                  ' kuten Form1:n Load: ohjelman hakemisto
        ' A new folder under the temp path, not yet created, isolates each test's tournament
        ' files; the path is returned so a test can create it when needed.
        hakemisto = Path.Combine(Path.GetTempPath(), "tasaselo-" & Guid.NewGuid().ToString("N"))
        tunnus = ""
        otsikko = ""
        kierrosLaskuri = 0
        pelaajaLkm = 0
        testaus = False
        parienVariEhto = False
        Return hakemisto
    End Function

    ''' <summary>Turnauksen perustiedot Dialog1:llä, kuten Perustoimet > Perustiedot.</summary>
    Public Sub Perustiedot(koodi As String, Optional kierrokset As String = "5")
        ' Dialog1 is shown without blocking so its fields can be filled before OK is clicked; any
        ' validation message it raises is collected by the timer.
        Dim d = F.Dialog1
        d.Show()
        d.TextBox1.Text = koodi
        d.TextBox2.Text = "Testiturnaus"
        d.TextBox3.Text = kierrokset
        d.TextBox4.Text = hakemisto
        d.OK_Button.PerformClick()
        d.Close()
    End Sub

    ''' <summary>Ilmoittautuminen kysellen: nimi "SUKU ETU", seura, selo, selopelit.</summary>
    Public Sub Ilmoita(suku As String, etu As String, seura As String, selo As Integer, Optional pelit As Integer = 10)
        ' Kysellen stays open between calls, so several players are entered on the same instance.
        Dim k = F.Kysellen
        k.Show()
        k.TextBox1.Text = suku
        k.TextBox2.Text = etu
        k.TextBox3.Text = seura
        k.TextBox4.Text = CStr(selo)
        k.TextBox5.Text = CStr(pelit)
        k.Button1.PerformClick()
    End Sub

    ''' <summary>Turnaus, jonka pelaajilla on annetut selot, tiedostot luotuina (Perustoimet).</summary>
    Public Sub Turnaus(kierrokset As Integer, ParamArray selot() As Integer)
        Alusta()
        Perustiedot("TST", CStr(kierrokset))
        LuePelaajat()
        For i As Integer = 0 To selot.Length - 1
            ' Players are named by letter, so the third selo gives "PELAAJAC".
            Ilmoita("PELAAJA" & ChrW(65 + i), "ETU", "SK", selot(i))
        Next
        ' The entry form is closed before Form2 creates the tournament files from the entered
        ' players.
        F.Kysellen.Close()
        F.Form2.Show()
        F.Form2.TiedostojenLuontiToolStripMenuItem.PerformClick()
    End Sub

    ''' <summary>Myöhäinen pelaaja (selo 1650, ryhmä 1) Form3:n Uusi pelaaja -valinnalla (Form6).</summary>
    Public Sub UusiPelaaja()
        ' The answer is queued before the click because Form6 opens modally, and the click does
        ' not return until the timer has run this delegate.
        Vastaa(Sub(lomake As Form)
                   Dim u = CType(lomake, Form6)
                   u.TextBox1.Text = "MYOHAINEN" : u.TextBox2.Text = "ETU" : u.TextBox3.Text = "SK"
                   u.TextBox4.Text = "1650" : u.TextBox5.Text = "5" : u.TextBox7.Text = "1"
                   u.Button2.PerformClick()
                   u.Button3.PerformClick()
               End Sub)
        F.Form3.UusiPelaajaToolStripMenuItem.PerformClick()
    End Sub

    ''' <summary>Kierroksen kierrosLaskuri TULOS-tietue pelaajalle.</summary>
    Public Function Tulos(kierros As Integer, pelaaja As Integer) As TYP8
        ' Each reader opens, reads and closes its file so no file number stays taken; it fills the
        ' program's shared record variable, here tu, and returns it.
        FileOpen(8, hakemisto & "\TULOS." & tunnus, OpenMode.Random, , , Len(tu))
        FileGet(8, tu, 1000 * kierros + pelaaja)
        FileClose(8)
        Return tu
    End Function

    ''' <summary>
    ''' Record 20 holds the tournament-wide data, while low record numbers hold per-round data.
    ''' </summary>
    Public Function Kilpailu(tietue As Integer) As TYP10
        FileOpen(10, hakemisto & "\KILPAILU." & tunnus, OpenMode.Random, , , Len(ki))
        FileGet(10, ki, tietue)
        FileClose(10)
        Return ki
    End Function

    Public Function Perus(pelaaja As Integer) As TYP6
        FileOpen(6, hakemisto & "\PERUS." & tunnus, OpenMode.Random, , , Len(pe))
        FileGet(6, pe, pelaaja)
        FileClose(6)
        Return pe
    End Function

    Public Function Pari(kierros As Integer, nro As Integer) As TYP9
        ' Pairs are keyed like results, so pair 2 of round 3 is record 3002.
        FileOpen(9, hakemisto & "\PARIT." & tunnus, OpenMode.Random, , , Len(pa))
        FileGet(9, pa, 1000 * kierros + nro)
        FileClose(9)
        Return pa
    End Function

    ''' <summary>Seuraavan kierroksen parit Form3:lla (Kierroskohtaiset toimenpiteet).</summary>
    Public Sub SeuraavaKierros()
        F.Form3.Show()
        F.Form3.SeuraavanKierroksenParitToolStripMenuItem.PerformClick()
    End Sub

    ''' <summary>Kierroksen tulokset TulostenKirjauksella pari kerrallaan ("1-0", "½-½", "0-1") ja Tallenna.</summary>
    Public Sub Tulokset(ParamArray tulokset() As String)
        Dim t = F.TulostenKirjaus
        t.Show()
        For i As Integer = 0 To tulokset.Length - 1
            ' Column 2 of row i takes the result for the i-th pair in the grid's order.
            t.DataGridView1.Item(2, i).Value = tulokset(i)
        Next
        t.Button1.PerformClick()
        t.Close()
    End Sub
End Module
