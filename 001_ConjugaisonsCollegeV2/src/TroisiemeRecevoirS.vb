''' <summary>
''' Shows French conjugations of a verb whose infinitive ends in six characters replaced by
''' "cevoir"-style stems: present and imperfect subjunctive, past and pluperfect subjunctive,
''' present conditional and two past conditional forms. Picking a verb in Verbes, or activating the
''' form, fills infinitif, radical, participe and premiereL, and each tense button reads them.
''' Simple tenses write six lines of pronoun, tab, radical and padded ending into Conjugaison, then
''' colour each ending red by finding line feeds. Compound tenses write pronoun, auxiliary and
''' participle, then colour each auxiliary blue by searching its text.
''' </summary>
Public Class TroisiemeRecevoirS
  ''' <summary>
  ''' Set only by the two loaders below; the tense handlers compare it with vowels to choose the
  ''' elided first-person pronoun.
  ''' </summary>
  Private premiereL As String     'la première lettre du verbe
  Private Sub present_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles present.Click
    Dim n As Integer
    ' Every ending is padded to seven characters, so the colouring step can select a fixed width
    ' just before each line feed.
    Dim formes() As String = {"çoive  ", "çoives ", "çoive  ", "cevions", "ceviez ", "çoivent"}
    Dim pronom() As String = {"que je " & vbTab & vbTab, "que tu " & vbTab & vbTab, "qu'il, elle, on ", "que nous " & vbTab, "que vous " & vbTab, "qu'ils, elles " & vbTab, "que j' " & vbTab & vbTab}
    Dim mot As String = ""
    n = 0
    Do
      ' Only the first person changes: for "apercevoir", premiereL is "a", so line one becomes
      ' "que j'" plus "aperçoive" instead of "que je".
      If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And (n = 0) Then
        mot = mot & pronom(6) & vbTab & radical.Text & formes(n) & vbCrLf
      Else
        mot = mot & pronom(n) & vbTab & radical.Text & formes(n) & vbCrLf
      End If
      n = n + 1
    Loop Until n = 6
    Conjugaison.Text = mot
    n = 1
    Do
      ' InStr is 1-based, so n is the line feed's 1-based position and the search restarts just
      ' past the previous one; the loop ends when none remains after the sixth line.
      n = InStr(n + 1, Conjugaison.Text, vbLf)
      If n = 0 Then Exit Do
      ' Selects the seven characters right before the line feed, which the padding makes the whole
      ' ending.
      Conjugaison.Select(n - 8, 7)
      Conjugaison.SelectionColor = Color.Red
    Loop
  End Sub
  Private Sub imparfait_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imparfait.Click
    Dim n As Integer
    ' Imperfect endings are padded to eight characters, matching the Select(n - 9, 8) below.
    Dim formes() As String = {"çusse   ", "çusses  ", "çût     ", "çussions", "çussiez ", "çussent "}
    Dim pronom() As String = {"que je " & vbTab & vbTab, "que tu " & vbTab & vbTab, "qu'il, elle, on ", "que nous " & vbTab, "que vous " & vbTab, "qu'ils, elles " & vbTab, "que j' " & vbTab & vbTab}
    Dim mot As String = ""
    n = 0
    Do
      If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And (n = 0) Then
        mot = mot & pronom(6) & vbTab & radical.Text & formes(n) & vbCrLf
      Else
        mot = mot & pronom(n) & vbTab & radical.Text & formes(n) & vbCrLf
      End If
      n = n + 1
    Loop Until n = 6
    Conjugaison.Text = mot
    n = 1
    Do
      n = InStr(n + 1, Conjugaison.Text, vbLf)
      If n = 0 Then Exit Do
      Conjugaison.Select(n - 9, 8)
      Conjugaison.SelectionColor = Color.Red
    Loop
  End Sub
  '-------------------------------------------------------
  '
  'Subjonctif passé
  '
  '-------------------------------------------------------
  Private Sub Passe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Passe.Click
    ' Each auxiliary keeps a trailing space so that searching "aie " cannot land inside "aies ".
    Dim formes() As String = {"aie ", "aies ", "ait ", "ayons ", "ayez ", "aient "}
    ' No vowel test here: the auxiliary starts with a vowel, so the first pronoun is always the
    ' elided form.
    Dim pronom() As String = {"que j' " & vbTab & vbTab, "que tu " & vbTab & vbTab, "qu'il, elle, on ", "que nous " & vbTab, "que vous " & vbTab, "qu'ils, elles " & vbTab}
    Dim mot As String = ""
    ' n, p and j start at zero, so building and searching both begin with the first person.
    Dim n, p, j As Integer
    Do
      mot = mot & pronom(n) & vbTab & formes(n) & participe.Text & vbCrLf
      n = n + 1
    Loop Until n = 6
    Conjugaison.Text = mot
    j = 0
    p = 1
    Do
      ' Searching from p + 1 finds each auxiliary after the previous match, keeping the six lines
      ' in order.
      p = InStr(p + 1, Conjugaison.Text, formes(j))
      Dim ii As Integer = formes(j).Length
      ' p - 1 turns InStr's 1-based position into the control's 0-based selection start.
      Conjugaison.Select(p - 1, ii)
      Conjugaison.SelectionColor = Color.Blue
      j = j + 1
    Loop Until j = 6
  End Sub
  '-------------------------------------------------------
  '
  'Subjonctif plus que parfait
  '
  '-------------------------------------------------------
  Private Sub PlusParfait_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PlusParfait.Click
    Dim formes() As String = {"eusse ", "eusses ", "eût ", "eussions ", "eussiez ", "eussent "}
    Dim pronom() As String = {"que j' " & vbTab & vbTab, "que tu " & vbTab & vbTab, "qu'il, elle, on ", "que nous " & vbTab, "que vous " & vbTab, "qu'ils, elles " & vbTab}
    Dim mot As String = ""
    Dim n, p, j As Integer
    Do
      mot = mot & pronom(n) & vbTab & formes(n) & participe.Text & vbCrLf
      n = n + 1
    Loop Until n = 6
    Conjugaison.Text = mot
    j = 0
    p = 1
    Do
      p = InStr(p + 1, Conjugaison.Text, formes(j))
      Dim ii As Integer = formes(j).Length
      Conjugaison.Select(p - 1, ii)
      Conjugaison.SelectionColor = Color.Blue
      j = j + 1
    Loop Until j = 6
  End Sub
  Private Sub presentC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles presentC.Click
    Dim n As Integer
    ' Conditional endings are padded to nine characters, matching Select(n - 10, 9) below.
    Dim formes() As String = {"cevrais  ", "cevrais  ", "cevrait  ", "cevrions ", "cevriez  ", "cevraient"}
    Dim pronom() As String = {"je " & vbTab & vbTab, "tu " & vbTab & vbTab, "il, elle, on ", "nous " & vbTab, "vous " & vbTab, "ils, elles " & vbTab, "j' " & vbTab & vbTab}
    Dim mot As String = ""
    n = 0
    Do
      If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And (n = 0) Then
        mot = mot & pronom(6) & vbTab & radical.Text & formes(n) & vbCrLf
      Else
        mot = mot & pronom(n) & vbTab & radical.Text & formes(n) & vbCrLf
      End If
      n = n + 1
    Loop Until n = 6
    Conjugaison.Text = mot
    n = 1
    Do
      n = InStr(n + 1, Conjugaison.Text, vbLf)
      If n = 0 Then Exit Do
      Conjugaison.Select(n - 10, 9)
      Conjugaison.SelectionColor = Color.Red
    Loop
  End Sub
  Private Sub PasseC1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseC1.Click
    ' Past conditional built with the "avoir" conditional; PasseC2 below writes the second form
    ' with the "eusse" forms.
    Dim formes() As String = {"aurais ", "aurais ", "aurait ", "aurions ", "auriez ", "auraient "}
    Dim pronom() As String = {"j' " & vbTab & vbTab, "tu " & vbTab & vbTab, "il, elle, on ", "nous " & vbTab, "vous " & vbTab, "ils, elles " & vbTab}
    Dim mot As String = ""
    Dim n, p, j As Integer
    Do
      mot = mot & pronom(n) & vbTab & formes(n) & participe.Text & vbCrLf
      n = n + 1
    Loop Until n = 6
    Conjugaison.Text = mot
    j = 0
    p = 1
    Do
      p = InStr(p + 1, Conjugaison.Text, formes(j))
      Dim ii As Integer = formes(j).Length
      Conjugaison.Select(p - 1, ii)
      Conjugaison.SelectionColor = Color.Blue
      j = j + 1
    Loop Until j = 6
  End Sub
  Private Sub PasseC2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseC2.Click
    Dim formes() As String = {"eusse ", "eusses ", "eût ", "eussions ", "eussiez ", "eussent "}
    Dim pronom() As String = {"j' " & vbTab & vbTab, "tu " & vbTab & vbTab, "il, elle, on ", "nous " & vbTab, "vous " & vbTab, "ils, elles " & vbTab}
    Dim mot As String = ""
    Dim n, p, j As Integer
    Do
      mot = mot & pronom(n) & vbTab & formes(n) & participe.Text & vbCrLf
      n = n + 1
    Loop Until n = 6
    Conjugaison.Text = mot
    j = 0
    p = 1
    Do
      p = InStr(p + 1, Conjugaison.Text, formes(j))
      Dim ii As Integer = formes(j).Length
      Conjugaison.Select(p - 1, ii)
      Conjugaison.SelectionColor = Color.Blue
      j = j + 1
    Loop Until j = 6
  End Sub

  Private Sub Verbes_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Verbes.SelectedIndexChanged
    infinitif.Text = Verbes.SelectedItem.ToString
    Aconjuguer = infinitif.Text
    ' Drops the last six characters: "recevoir" (8 long) gives radical "re" and participe "reçu".
    radical.Text = infinitif.Text.Substring(0, Len(infinitif.Text) - 6)
    participe.Text = radical.Text & "çu"
    premiereL = infinitif.Text.Substring(0, 1)
  End Sub

  ''' <summary>
  ''' Runs whenever the form becomes active, so the fields are rebuilt from Aconjuguer and any
  ''' change made by picking a verb is kept only through Aconjuguer.
  ''' </summary>
  Private Sub TroisiemeRecevoirS_Activated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Activated
    infinitif.Text = Aconjuguer
    radical.Text = infinitif.Text.Substring(0, Len(infinitif.Text) - 6)
    participe.Text = radical.Text & "çu"
    premiereL = infinitif.Text.Substring(0, 1)
  End Sub

  Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
    ' Closes the TroisiemeRecevoir form as well as this one.
    TroisiemeRecevoir.Close()
    Me.Close()
  End Sub
End Class
