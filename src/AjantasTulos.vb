''' <summary>
''' Shows a results list read from a text file in ListBox1 and, on each timer tick, either redraws
''' it as is or rotates it by one line or by one group. HaeTiedot fills the shared atasrivit buffer
''' and sets rivilkm and ryhlkm. Timer1_Tick reloads the buffer when tilannePaivitetty is set, then
''' rotates and redraws. The radio buttons pick the rotation mode and reset the interval; Button3
''' and Button4 change the interval within limits. Load calls HaeTiedot before the first tick,
''' because the tick reads rivilkm.
''' </summary>
Public Class AjantasTulos
  Dim ryhnro, ryhlkm, rivilkm As Integer
  ''' <summary>
  ''' Indices 0 to pelaajaLkm + 20, so the file may hold at most pelaajaLkm + 20 lines after the
  ''' three skipped ones, plus the appended " ".
  ''' </summary>
  Dim atasrivit(pelaajaLkm + 20) As String
  Dim riveittain, ryhmittain, vieritys As Boolean
  '-------------------------------------------
  Public Sub AjantasTulos_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    Label1.Text = Trim(otsikko) + Space(5) + "Kierros: " & kierrosLaskuri

    HaeTiedot()

    vieritys = False
    riveittain = False
    ryhnro = 0

    ' If this changes the checked state, RadioButton1_CheckedChanged sets group mode with a 7000
    ' ms interval.
    RadioButton1.Checked = True 'vieritys ryhmittäin oletuksena

    ComboBox1.Items.Add(12)
    ' 12 is the last item, so this selects it and ComboBox1_SelectedIndexChanged sets bold 12 pt
    ' on ListBox1 and Label1.
    ComboBox1.SelectedIndex = ComboBox1.Items.Count - 1   'fontin koko oletus vahvistaa tekstin

    'Ankkurit
    ListBox1.Anchor = AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Top Or AnchorStyles.Right
    GroupBox1.Anchor = AnchorStyles.Right
    '-----------------------------------------------------------------------------------------------------

    Timer1_Tick(sender, e)
    ' The tick is called once by hand so the list shows at once instead of after the first
    ' interval.
    Timer1.Enabled = True
  End Sub
  '--------------------------------------
  Private Sub Palaa_Click(sender As Object, e As EventArgs) Handles Palaa.Click
    ' The timer is stopped first so no tick runs while the form closes.
    Timer1.Enabled = False
    Close()
  End Sub
  '-----------------------------------------
  Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
    ' This local ryhnro hides the field, so the group end found here is not kept between ticks.
    Dim x, x2, ryhnro As Integer
    Dim ali As String

    ' A reload replaces the buffer, so any rotation done so far is lost.
    If tilannePaivitetty = True Then
      HaeTiedot()
      Label1.Text = Trim(otsikko) + Space(5) + "Kierros: " & kierrosLaskuri
    End If

    If Not vieritys Then
      ListBox1.Items.Clear()

      For x = 0 To rivilkm - 1
        ListBox1.Items.Add(atasrivit(x))
      Next
    Else
      ' Moves the first line to the end: A,B,C becomes B,C,A. With only one counted separator this
      ' also runs in group mode, before the group shift.
      If riveittain Or ryhlkm = 1 Then 'Vieritetään vain yksittäiset rivit
        ali = atasrivit(0)
        For x = 1 To rivilkm - 1
          atasrivit(x - 1) = atasrivit(x)
        Next
        atasrivit(x - 1) = ali
      End If

      If ryhmittain Then
        ' The search starts at 1, so a leading " " left by the previous shift stays in the group
        ' being moved.
        For x = 1 To rivilkm - 1
          If atasrivit(x) = " " Then Exit For 'rivit erotellaan toisistaan tyhjällä rivillä
        Next
        ' If no separator is found, x ends at rivilkm and the whole buffer is one group, leaving
        ' the order unchanged.
        ryhnro = x - 1
        Dim kokoryhma(ryhnro) As String
        For x = 0 To ryhnro
          kokoryhma(x) = atasrivit(x)
        Next

        x2 = 0
        ' Example: A,B," ",C," " gives group A,B and becomes " ",C," ",A,B.
        For x = ryhnro + 1 To rivilkm - 1
          atasrivit(x2) = atasrivit(x)
          x2 = x2 + 1
        Next
        For x = 0 To ryhnro
          atasrivit(x2) = kokoryhma(x)
          x2 = x2 + 1
        Next
      End If

      ListBox1.Items.Clear()

      For x = 0 To rivilkm - 1
        ListBox1.Items.Add(atasrivit(x))
      Next
    End If
  End Sub
  '---------------------------------------------
  Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
    ' Rotation stops, but the buffer keeps its current rotated order.
    vieritys = False
  End Sub
  '----------------------------------------------
  Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
    vieritys = True
  End Sub
  '----------------------------------------------
  Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
    Timer1.Enabled = False 'keskeytetään timeri
    Button4.Enabled = True 'Enabloidaan hidastusnappi
    If riveittain Then
      ' Row mode: 1000 becomes 700, then 400, and then this button is disabled.
      Timer1.Interval = Timer1.Interval - 300
      If Timer1.Interval < 500 Then Button3.Enabled = False 'jos tuli liian nopea, disabloidaan nopeutusnappi
    End If
    If ryhmittain Then
      ' Group mode: 7000 falls by 1500 per click, and the button is disabled at 1000.
      Timer1.Interval = Timer1.Interval - 1500
      If Timer1.Interval < 2000 Then Button3.Enabled = False
    End If
    ' Disabling and re-enabling the timer restarts the countdown with the new interval.
    Timer1.Enabled = True 'käynnistetään timeri
  End Sub
  '-----------------------------------------------
  Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
    Timer1.Enabled = False 'keskeytetään timeri
    Button3.Enabled = True 'enabloidaan nopeutusnappi
    If riveittain Then
      ' Row mode: 1000 reaches 2800 after six clicks and disables this button.
      Timer1.Interval = Timer1.Interval + 300
      If Timer1.Interval > 2500 Then Button4.Enabled = False 'jos tuli liian hidasta, disabloidaan hidastusnappi
    End If
    If ryhmittain Then
      ' Group mode: 7000 reaches 13000 after four clicks and disables this button.
      Timer1.Interval = Timer1.Interval + 1500
      If Timer1.Interval > 12000 Then Button4.Enabled = False
    End If
    Timer1.Enabled = True 'käynnistetään timeri
  End Sub
  '------------------------------------------------
  Private Sub HaeTiedot()
    Dim rivi As String
    Dim n As Integer
    tiedPolku = hakemisto + "\" + "TULOKSET." + tunnus
    ' File number 1 is opened and closed within this method.
    FileOpen(1, tiedPolku, OpenMode.Input)
    rivilkm = 0
    ryhlkm = 0
    n = 0
    Do While Not EOF(1)
      rivi = LineInput(1)
      'Jokainen kierros alkaa uudella tyhjällä rivillä, joten rivit erotellaan *aina* toisistaan 
      'tyhjillä rivillä, vieritys ryhmittäin tai ei
      If n > 2 Then 'Kolme ensimmäistä rivi selitystä, header ja alun tyhjä rivi
        ' Only a line that is exactly one space counts as a group separator; an empty line does
        ' not.
        If rivi = " " Then ryhlkm = ryhlkm + 1
        atasrivit(rivilkm) = rivi
        rivilkm = rivilkm + 1
      End If
      n = n + 1
    Loop
    FileClose(1)
    ' The appended separator closes the last group, so the group search in Timer1_Tick finds an
    ' end.
    atasrivit(rivilkm) = " "
    rivilkm = rivilkm + 1
    ' Cleared so Timer1_Tick does not reload again until the flag is set once more.
    tilannePaivitetty = False
  End Sub
  '---------------------------------------------------------
  Private Sub RadioButton1_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton1.CheckedChanged
    ryhmittain = True
    riveittain = False
    ' Changing the mode resets the interval but does not re-enable Button3 or Button4.
    Timer1.Interval = 7000
  End Sub
  '--------------------------------------------------------------------------------
  Private Sub RadioButton2_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton2.CheckedChanged
    ryhmittain = False
    riveittain = True
    Timer1.Interval = 1000
  End Sub
  '--------------------------------------------------------------------------------------------------------
  Private Sub ComboBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox1.SelectedIndexChanged
    Dim vanhafontti As Font

    vanhafontti = ListBox1.Font

    ' Val reads the leading number of the text; a size not listed below leaves both fonts
    ' unchanged.
    Select Case CInt(Val(ComboBox1.Text))

      Case 12
        ListBox1.Font =
                        New Font(vanhafontti.Name,
                                12,
                                FontStyle.Bold)
        Label1.Font =
                        New Font(vanhafontti.Name,
                                12,
                                FontStyle.Bold)
      Case 14
        ListBox1.Font =
                        New Font(vanhafontti.Name,
                                14.25,
                                FontStyle.Bold)
        Label1.Font =
                        New Font(vanhafontti.Name,
                                14.25,
                                FontStyle.Bold)
      Case 16
        ListBox1.Font =
                        New Font(vanhafontti.Name,
                                15.75,
                                FontStyle.Bold)
        Label1.Font =
                        New Font(vanhafontti.Name,
                                15.75,
                                FontStyle.Bold)
      Case 18
        ListBox1.Font =
                        New Font(vanhafontti.Name,
                                18,
                                FontStyle.Bold)
        Label1.Font =
                        New Font(vanhafontti.Name,
                                18,
                                FontStyle.Bold)
      Case 20
        ListBox1.Font =
                        New Font(vanhafontti.Name,
                                20.25,
                                FontStyle.Bold)
        Label1.Font =
                        New Font(vanhafontti.Name,
                                20.25,
                                FontStyle.Bold)
      Case 22
        ListBox1.Font =
                        New Font(vanhafontti.Name,
                                21.75,
                                FontStyle.Bold)
        Label1.Font =
                        New Font(vanhafontti.Name,
                                21.75,
                                FontStyle.Bold)
    End Select
  End Sub
End Class
