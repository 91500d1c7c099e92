''' <summary>
''' Windows Forms screen that shows French conjugation tables for the verb held in Aconjuguer or
''' picked from the Verbes list. Choosing a verb or activating the form sets three fields: radical
''' (the infinitive minus its last three characters), participe (radical plus "lu") and premiereL.
''' Each tense button then writes six lines into the Conjugaison rich text box and colours the part
''' that changes. Simple tenses join radical and a padded ending and colour the ending red; compound
''' tenses join an auxiliary form and participe and colour the auxiliary blue. The tense buttons
''' read what the selection or activation handler last set, so one of those must run first.
''' </summary>
Public Class TroisiemeMoudreS

  ''' <summary>
  ''' First character of the infinitive; when it is a, e, i, o, u or é, the first-person line uses
  ''' the elided subject at index 6 instead of the one with "je".
  ''' </summary>
  Dim premiereL As String

  Private Sub present_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles present.Click
    Dim I As Integer

    Dim conj As String
    ' Each ending is padded with spaces to five characters so the colouring loop below can select
    ' a fixed-width ending just before each line break.
    Dim terminaisons() As String = New String() { _
      "le   ", _
      "les  ", _
      "le   ", _
      "lions", _
      "liez ", _
      "lent "}

    Dim sujets() As String = New String() { _
       "que je " & vbTab & vbTab, _
       "que tu " & vbTab & vbTab, _
       "qu'il, elle, on ", _
       "que nous " & vbTab, _
       "que vous " & vbTab, _
       "qu'ils, elles " & vbTab, _
       "que j' " & vbTab & vbTab}

    conj = ""
    For I = 0 To 5
      ' Only the first person singular (I = 0) can switch to the elided subject; with "moudre",
      ' premiereL is "m", so "que je" is kept.
      If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And I = 0 Then
        conj = conj & sujets(6) & vbTab & radical.Text & terminaisons(I) & vbNewLine
      Else
        conj = conj & sujets(I) & vbTab & radical.Text & terminaisons(I) & vbNewLine
      End If

    Next
    Conjugaison.Text = conj

    I = 1
    While I <> 0
      I = InStr(I + 1, Conjugaison.Text, vbLf)
      If I = 0 Then
        Exit While
      End If
      Conjugaison.Select(I - 6, 5)
      Conjugaison.SelectionColor = Color.Red
    End While
  End Sub

  Private Sub imparfait_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imparfait.Click

    Dim I As Integer

    Dim conj As String
    ' Same layout as the present, with endings padded to eight characters to match Select(I - 9,
    ' 8) below.
    Dim terminaisons() As String = New String() { _
    "lusse   ", _
      "lusses  ", _
      "lût     ", _
      "lussions", _
      "lussiez ", _
      "lussent "}

    Dim sujets() As String = New String() { _
       "que je " & vbTab & vbTab, _
       "que tu " & vbTab & vbTab, _
       "qu'il, elle, on ", _
       "que nous " & vbTab, _
       "que vous " & vbTab, _
       "qu'ils, elles " & vbTab, _
       "que j' " & vbTab & vbTab}

    conj = ""
    For I = 0 To 5
      If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And I = 0 Then
        conj = conj & sujets(6) & vbTab & radical.Text & terminaisons(I) & vbNewLine
      Else
        conj = conj & sujets(I) & vbTab & radical.Text & terminaisons(I) & vbNewLine
      End If

    Next
    Conjugaison.Text = conj

    I = 1
    While I <> 0
      I = InStr(I + 1, Conjugaison.Text, vbLf)
      If I = 0 Then
        Exit While
      End If
      Conjugaison.Select(I - 9, 8)
      Conjugaison.SelectionColor = Color.Red
    End While
  End Sub

  Private Sub Passe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Passe.Click
    Dim J As Integer, I As Integer, L As Integer
    Dim conj As String
    Dim terminaisons() As String = New String() { _
      "aie ", _
      "aies ", _
      "ait ", _
      "ayons ", _
      "ayez ", _
      "aient "}

    Dim sujets() As String = New String() { _
       "que j' " & vbTab & vbTab, _
       "que tu " & vbTab & vbTab, _
       "qu'il, elle, on ", _
       "que nous " & vbTab, _
       "que vous " & vbTab, _
       "qu'ils, elles " & vbTab}

    conj = ""
    For I = 0 To 5

      ' Compound lines put the auxiliary before participe with no radical; the first subject is
      ' already elided, so premiereL is not consulted.
      conj = conj & sujets(I) & vbTab & terminaisons(I) & participe.Text & vbNewLine

    Next
    Conjugaison.Text = conj

    ' Each auxiliary is searched from just past the previous match, so a form that repeats, such
    ' as "aurais " in the conditional, lands on successive lines. InStr is 1-based, hence J - 1
    ' for Select. The trailing space is part of both the search string and the coloured length, so
    ' "aie " cannot match inside "aies ".
    J = 1
    I = 0
    Do
      J = InStr(J + 1, Conjugaison.Text, terminaisons(I))
      L = terminaisons(I).Length
      Conjugaison.Select(J - 1, L)
      Conjugaison.SelectionColor = Color.Blue
      I = I + 1
    Loop While I <= 5
  End Sub

  Private Sub PlusParfait_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PlusParfait.Click
    Dim J As Integer, I As Integer, L As Integer
    Dim conj As String
    Dim terminaisons() As String = New String() { _
      "eusse ", _
      "eusses ", _
      "eût ", _
      "eussions ", _
      "eussiez ", _
      "eussent "}

    Dim sujets() As String = New String() { _
      "que j' " & vbTab & vbTab, _
      "que tu " & vbTab & vbTab, _
      "qu'il, elle, on ", _
      "que nous " & vbTab, _
      "que vous " & vbTab, _
      "qu'ils, elles " & vbTab}

    conj = ""
    For I = 0 To 5

      conj = conj & sujets(I) & vbTab & terminaisons(I) & participe.Text & vbNewLine

    Next
    Conjugaison.Text = conj

    J = 1
    I = 0
    Do
      J = InStr(J + 1, Conjugaison.Text, terminaisons(I))
      L = terminaisons(I).Length
      Conjugaison.Select(J - 1, L)
      Conjugaison.SelectionColor = Color.Blue
      I = I + 1
    Loop While I <= 5
  End Sub

  Private Sub presentC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles presentC.Click
    Dim I As Integer

    Dim conj As String
    ' Padded to seven characters, the length of "draient", to match Select(I - 8, 7) below; the
    ' subjects here carry no "que".
    Dim terminaisons() As String = New String() { _
      "drais  ", _
      "drais  ", _
      "drait  ", _
      "drions ", _
      "driez  ", _
      "draient"}

    Dim sujets() As String = New String() { _
       "je " & vbTab & vbTab, _
       "tu " & vbTab & vbTab, _
       "il, elle, on ", _
       "nous " & vbTab, _
       "vous " & vbTab, _
       "ils, elles " & vbTab, _
       "j' " & vbTab & vbTab}

    conj = ""
    For I = 0 To 5
      If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And I = 0 Then
        conj = conj & sujets(6) & vbTab & radical.Text & terminaisons(I) & vbNewLine
      Else
        conj = conj & sujets(I) & vbTab & radical.Text & terminaisons(I) & vbNewLine
      End If

    Next
    Conjugaison.Text = conj

    I = 1
    While I <> 0
      I = InStr(I + 1, Conjugaison.Text, vbLf)
      If I = 0 Then
        Exit While
      End If
      Conjugaison.Select(I - 8, 7)
      Conjugaison.SelectionColor = Color.Red
    End While
  End Sub
  Private Sub PasseC1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseC1.Click
    Dim J As Integer, I As Integer, L As Integer
    Dim conj As String
    Dim terminaisons() As String = New String() { _
      "aurais ", _
      "aurais ", _
      "aurait ", _
      "aurions ", _
      "auriez ", _
      "auraient "}

    Dim sujets() As String = New String() { _
       "j' " & vbTab & vbTab, _
       "tu " & vbTab & vbTab, _
       "il, elle, on ", _
       "nous " & vbTab, _
       "vous " & vbTab, _
       "ils, elles " & vbTab}

    conj = ""
    For I = 0 To 5

      conj = conj & sujets(I) & vbTab & terminaisons(I) & participe.Text & vbNewLine

    Next
    Conjugaison.Text = conj

    J = 1
    I = 0
    Do
      J = InStr(J + 1, Conjugaison.Text, terminaisons(I))
      L = terminaisons(I).Length
      Conjugaison.Select(J - 1, L)
      Conjugaison.SelectionColor = Color.Blue
      I = I + 1
    Loop While I <= 5
  End Sub

  Private Sub PasseC2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseC2.Click
    Dim J As Integer, I As Integer, L As Integer
    Dim conj As String
    ' Same auxiliary forms as PlusParfait_Click, paired with subjects without "que".
    Dim terminaisons() As String = New String() { _
      "eusse ", _
      "eusses ", _
      "eût ", _
      "eussions ", _
      "eussiez ", _
      "eussent "}

    Dim sujets() As String = New String() { _
       "j' " & vbTab & vbTab, _
       "tu " & vbTab & vbTab, _
       "il, elle, on ", _
       "nous " & vbTab, _
       "vous " & vbTab, _
       "ils, elles " & vbTab}

    conj = ""
    For I = 0 To 5

      conj = conj & sujets(I) & vbTab & terminaisons(I) & participe.Text & vbNewLine

    Next
    Conjugaison.Text = conj

    J = 1
    I = 0
    Do
      J = InStr(J + 1, Conjugaison.Text, terminaisons(I))
      L = terminaisons(I).Length
      Conjugaison.Select(J - 1, L)
      Conjugaison.SelectionColor = Color.Blue
      I = I + 1
    Loop While I <= 5
  End Sub

  Private Sub Verbes_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Verbes.SelectedIndexChanged
    ' Expects a selected item of at least three characters, because Substring drops the last three
    ' to form radical; "moudre" gives radical "mou" and participe "moulu". Storing it in
    ' Aconjuguer lets the Activated handler rebuild the same verb.
    infinitif.Text = Verbes.SelectedItem.ToString
    Aconjuguer = infinitif.Text
    radical.Text = infinitif.Text.Substring(0, Len(infinitif.Text) - 3)
    participe.Text = radical.Text & "lu"
    premiereL = infinitif.Text.Substring(0, 1)

  End Sub

  Private Sub TroisiemeMoudreS_Activated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Activated
    ' Runs on every activation and overwrites infinitif, radical and participe from Aconjuguer,
    ' discarding any edits made in those boxes; Aconjuguer needs at least three characters for the
    ' Substring calls.
    infinitif.Text = Aconjuguer
    radical.Text = infinitif.Text.Substring(0, Len(infinitif.Text) - 3)
    participe.Text = radical.Text & "lu"
    premiereL = infinitif.Text.Substring(0, 1)
  End Sub

  Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
    ' Closes the TroisiemeMoudre form as well, so leaving this screen also leaves that one.
    My.Forms.TroisiemeMoudre.Close()
    Me.Close()
  End Sub
End Class
