''' <summary>
''' Builds six-person conjugation tables in a rich-text box for verbs whose stem is the infinitive
''' minus its last three letters, with one button per tense: present and imperfect subjunctive, past
''' and pluperfect subjunctive, and present conditional with two past conditional forms. Picking a
''' verb in the list, or activating the form, fills the infinitive, stem and participle boxes and
''' sets premiereL. The infinitive is written to and read back from Aconjuguer, which is declared
''' outside this class. Simple tenses join pronoun, stem and a fixed-width ending, then colour the
''' ending red by counting back from each line feed. Compound tenses put an auxiliary before the
''' participle and colour each auxiliary blue by searching for it in line order.
''' </summary>
Public Class TroisiemeSuivreS
    ''' <summary>
    ''' First letter of the current infinitive, set by both the list handler and the Activated
    ''' handler. The three simple-tense handlers compare it with a, e, i, o, u and é to choose the
    ''' elided pronoun for person 0.
    ''' </summary>
    Dim premiereL As String

    Private Sub present_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles present.Click

        'Préparation des boucles par des choix

        Dim terminaisonSubjonctif(5) As String
        ' Each ending is padded with spaces to exactly five characters ("ve" plus 3, "vions" plus
        ' 0), because the colouring loop below selects a fixed five characters before every line
        ' feed.
        terminaisonSubjonctif(0) = "ve" + Space(3)
        terminaisonSubjonctif(1) = "ves" + Space(2)
        terminaisonSubjonctif(2) = "ve" + Space(3)
        terminaisonSubjonctif(3) = "vions"
        terminaisonSubjonctif(4) = "viez" + Space(1)
        terminaisonSubjonctif(5) = "vent" + Space(1)

        ' Indexes 0 to 5 match the six endings; index 6 is the elided form, used only for person 0
        ' when the verb starts with a vowel.
        Dim personnes(6) As String
        personnes(0) = "que je " + vbTab + vbTab
        personnes(1) = "que tu " + vbTab + vbTab
        personnes(2) = "qu'il, elle, on" + Space(1)
        personnes(3) = "que nous " + vbTab
        personnes(4) = "que vous " + vbTab
        personnes(5) = "qu'ils, elles " + vbTab
        personnes(6) = "que j' " + vbTab + vbTab

        Dim contenuText As String

        contenuText = ""

        Dim i As Integer
        'Elision du e ou pas

        For i = 0 To 5

            ' Example: with premiereL = "é" and i = 0, the line starts "que j' ". For i from 1 to
            ' 5 the vowel test never applies and personnes(i) is used.
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And i = 0 Then
                contenuText = contenuText + personnes(6) + Microsoft.VisualBasic.vbTab + radical.Text + terminaisonSubjonctif(i) + vbCrLf

            Else
                contenuText = contenuText + personnes(i) + Microsoft.VisualBasic.vbTab + radical.Text + terminaisonSubjonctif(i) + vbCrLf

            End If
        Next

        ' The whole table is assigned first because Select and SelectionColor only act on text
        ' already in the control.
        Conjugaison.Text = contenuText


        'Mise en forme des terminaisons

        Dim SearchString As String

        Dim pos As Integer


        ' The offsets below assume the control holds each vbCrLf as a single line-feed character,
        ' so the padded ending sits directly before it.
        SearchString = vbLf
        pos = 1
        Do While (pos <> 0)

            ' InStr is 1-based, so a line feed found at pos has 0-based index pos - 1. Starting
            ' the next search at pos + 1 skips the feed just found, and the loop stops after the
            ' sixth line once InStr returns 0.
            pos = InStr(pos + 1, Conjugaison.Text, SearchString)

            If pos = 0 Then
                Exit Do
            End If

            ' Select(pos - 6, 5) covers 0-based indexes pos - 6 through pos - 2, which are the
            ' five ending characters including padding. Changing an ending's padded width would
            ' shift this window.
            Conjugaison.Select(pos - 6, 5)
            Conjugaison.SelectionColor = Color.Red

        Loop

    End Sub

    Private Sub imparfait_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imparfait.Click
        Dim terminaisonSubjonctif(5) As String
        ' Imperfect endings are padded to eight characters ("vît" plus 5, "vissions" plus 0) to
        ' match Select(pos - 9, 8) below.
        terminaisonSubjonctif(0) = "visse" + Space(3)
        terminaisonSubjonctif(1) = "visses" + Space(2)
        terminaisonSubjonctif(2) = "vît" + Space(5)
        terminaisonSubjonctif(3) = "vissions"
        terminaisonSubjonctif(4) = "vissiez" + Space(1)
        terminaisonSubjonctif(5) = "vissent" + Space(1)

        Dim personnes(6) As String
        personnes(0) = "que je " + vbTab + vbTab
        personnes(1) = "que tu " + vbTab + vbTab
        personnes(2) = "qu'il, elle, on" + Space(1)
        personnes(3) = "que nous " + vbTab
        personnes(4) = "que vous " + vbTab
        personnes(5) = "qu'ils, elles " + vbTab
        personnes(6) = "que j' " + vbTab + vbTab

        Dim contenuText As String

        contenuText = ""

        Dim i As Integer
        'Elision du e ou pas

        For i = 0 To 5

            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And i = 0 Then
                contenuText = contenuText + personnes(6) + Microsoft.VisualBasic.vbTab + radical.Text + terminaisonSubjonctif(i) + vbCrLf

            Else
                contenuText = contenuText + personnes(i) + Microsoft.VisualBasic.vbTab + radical.Text + terminaisonSubjonctif(i) + vbCrLf

            End If
        Next

        Conjugaison.Text = contenuText


        'Mise en forme des terminaisons

        Dim SearchString As String

        Dim pos As Integer


        SearchString = vbLf
        pos = 1
        Do While (pos <> 0)

            pos = InStr(pos + 1, Conjugaison.Text, SearchString)

            If pos = 0 Then
                Exit Do
            End If

            ' Same arithmetic as in present_Click, widened to the eight-character endings.
            Conjugaison.Select(pos - 9, 8)
            Conjugaison.SelectionColor = Color.Red

        Loop
    End Sub


    Private Sub Passe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Passe.Click
        Dim terminaisonSubjonctif(5) As String
        ' Each auxiliary carries one trailing space, which separates it from the participle and
        ' keeps a search term such as "aie " from matching the start of "aient".
        terminaisonSubjonctif(0) = "aie" + Space(1)
        terminaisonSubjonctif(1) = "aies" + Space(1)
        terminaisonSubjonctif(2) = "ait" + Space(1)
        terminaisonSubjonctif(3) = "ayons" + Space(1)
        terminaisonSubjonctif(4) = "ayez" + Space(1)
        terminaisonSubjonctif(5) = "aient" + Space(1)

        Dim personnes(5) As String
        ' Person 0 is always "que j' " because every auxiliary form starts with a vowel, so
        ' premiereL is not consulted.
        personnes(0) = "que j' " + vbTab + vbTab
        personnes(1) = "que tu " + vbTab + vbTab
        personnes(2) = "qu'il, elle, on" + Space(1)
        personnes(3) = "que nous " + vbTab
        personnes(4) = "que vous " + vbTab
        personnes(5) = "qu'ils, elles " + vbTab

        Dim contenuText As String
        contenuText = ""


        Dim i As Integer

        For i = 0 To 5
            ' Each line is pronoun, tab, auxiliary, participle; for example "que tu", tabs, "aies
            ' " and then participe.Text.
            contenuText = contenuText + personnes(i) + Microsoft.VisualBasic.vbTab + terminaisonSubjonctif(i) + participe.Text + vbCrLf
        Next

        Conjugaison.Text = contenuText

        'Coloration des terminaisons

        Dim debut As Integer
        Dim longueur As Integer
        Dim j As Integer

        ' debut starts at 1, so the first InStr begins at position 2. Each later search begins one
        ' character past the previous match, so the six auxiliaries are found in line order.
        debut = 1
        j = 0
        Do While j < 6

            debut = InStr(debut + 1, Conjugaison.Text, terminaisonSubjonctif(j))
            longueur = terminaisonSubjonctif(j).Length
            ' InStr returns a 1-based position, and subtracting 1 gives the 0-based start Select
            ' expects. longueur includes the trailing space, so the space is coloured too.
            Conjugaison.Select(debut - 1, longueur)
            Conjugaison.SelectionColor = Color.Blue
            j = j + 1

        Loop

    End Sub


    Private Sub PlusParfait_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PlusParfait.Click
        Dim terminaisonSubjonctif(5) As String
        ' Same auxiliary forms as PasseC2; only the pronouns differ, here with "que".
        terminaisonSubjonctif(0) = "eusse" + Space(1)
        terminaisonSubjonctif(1) = "eusses" + Space(1)
        terminaisonSubjonctif(2) = "eût" + Space(1)
        terminaisonSubjonctif(3) = "eussions" + Space(1)
        terminaisonSubjonctif(4) = "eussiez" + Space(1)
        terminaisonSubjonctif(5) = "eussent" + Space(1)

        Dim personnes(5) As String
        personnes(0) = "que j' " + vbTab + vbTab
        personnes(1) = "que tu " + vbTab + vbTab
        personnes(2) = "qu'il, elle, on" + Space(1)
        personnes(3) = "que nous " + vbTab
        personnes(4) = "que vous " + vbTab
        personnes(5) = "qu'ils, elles " + vbTab

        Dim contenuText As String
        contenuText = ""


        Dim i As Integer

        For i = 0 To 5
            contenuText = contenuText + personnes(i) + Microsoft.VisualBasic.vbTab + terminaisonSubjonctif(i) + participe.Text + vbCrLf
        Next

        Conjugaison.Text = contenuText

        'Coloration des terminaisons

        Dim debut As Integer
        Dim longueur As Integer
        Dim j As Integer

        debut = 1
        j = 0
        Do While j < 6

            ' Same sequential search as in Passe_Click; the forms are distinct after "eusse "
            ' because of the trailing space.
            debut = InStr(debut + 1, Conjugaison.Text, terminaisonSubjonctif(j))
            longueur = terminaisonSubjonctif(j).Length
            Conjugaison.Select(debut - 1, longueur)
            Conjugaison.SelectionColor = Color.Blue
            j = j + 1

        Loop
    End Sub

    Private Sub presentC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles presentC.Click
        'Préparation des boucles par des choix

        Dim terminaisonSubjonctif(5) As String
        ' Conditional endings are padded to seven characters ("vraient" plus 0), matching
        ' Select(pos - 8, 7) below.
        terminaisonSubjonctif(0) = "vrais" + Space(2)
        terminaisonSubjonctif(1) = "vrais" + Space(2)
        terminaisonSubjonctif(2) = "vrait" + Space(2)
        terminaisonSubjonctif(3) = "vrions" + Space(1)
        terminaisonSubjonctif(4) = "vriez" + Space(2)
        terminaisonSubjonctif(5) = "vraient"

        Dim personnes(6) As String
        ' Conditional pronouns carry no "que"; index 6 is again the elided "j' " for a
        ' vowel-initial verb.
        personnes(0) = "je " + vbTab + vbTab
        personnes(1) = "tu " + vbTab + vbTab
        personnes(2) = "il, elle, on" + Space(1)
        personnes(3) = "nous " + vbTab
        personnes(4) = "vous " + vbTab
        personnes(5) = "ils, elles " + vbTab
        personnes(6) = "j' " + vbTab + vbTab

        Dim contenuText As String

        contenuText = ""

        Dim i As Integer
        'Elision du e ou pas

        For i = 0 To 5

            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And i = 0 Then
                contenuText = contenuText + personnes(6) + Microsoft.VisualBasic.vbTab + radical.Text + terminaisonSubjonctif(i) + vbCrLf

            Else
                contenuText = contenuText + personnes(i) + Microsoft.VisualBasic.vbTab + radical.Text + terminaisonSubjonctif(i) + vbCrLf

            End If
        Next

        Conjugaison.Text = contenuText


        'Mise en forme des terminaisons

        Dim SearchString As String

        Dim pos As Integer


        SearchString = vbLf
        pos = 1
        Do While (pos <> 0)

            pos = InStr(pos + 1, Conjugaison.Text, SearchString)

            If pos = 0 Then
                Exit Do
            End If

            ' Selects the seven padded ending characters just before each line feed.
            Conjugaison.Select(pos - 8, 7)
            Conjugaison.SelectionColor = Color.Red

        Loop

    End Sub

    Private Sub PasseC1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseC1.Click
        Dim terminaisonSubjonctif(5) As String
        ' "aurais " appears for both person 0 and person 1. Because each search restarts one
        ' character after the previous match, the second search finds the copy on the second line.
        terminaisonSubjonctif(0) = "aurais" + Space(1)
        terminaisonSubjonctif(1) = "aurais" + Space(1)
        terminaisonSubjonctif(2) = "aurait" + Space(1)
        terminaisonSubjonctif(3) = "aurions" + Space(1)
        terminaisonSubjonctif(4) = "auriez" + Space(1)
        terminaisonSubjonctif(5) = "auraient" + Space(1)

        Dim personnes(5) As String
        ' "j' " is used unconditionally because every auxiliary form starts with a vowel.
        personnes(0) = "j' " + vbTab + vbTab
        personnes(1) = "tu " + vbTab + vbTab
        personnes(2) = "il, elle, on" + Space(1)
        personnes(3) = "nous " + vbTab
        personnes(4) = "vous " + vbTab
        personnes(5) = "ils, elles " + vbTab

        Dim contenuText As String
        contenuText = ""


        Dim i As Integer

        For i = 0 To 5
            contenuText = contenuText + personnes(i) + Microsoft.VisualBasic.vbTab + terminaisonSubjonctif(i) + participe.Text + vbCrLf
        Next

        Conjugaison.Text = contenuText

        'Coloration des terminaisons

        Dim debut As Integer
        Dim longueur As Integer
        Dim j As Integer

        debut = 1
        j = 0
        Do While j < 6

            ' The search order must follow line order; otherwise a search could start past the
            ' line it needs.
            debut = InStr(debut + 1, Conjugaison.Text, terminaisonSubjonctif(j))
            longueur = terminaisonSubjonctif(j).Length
            Conjugaison.Select(debut - 1, longueur)
            Conjugaison.SelectionColor = Color.Blue
            j = j + 1

        Loop
    End Sub

    Private Sub PasseC2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseC2.Click
        Dim terminaisonSubjonctif(5) As String
        ' These auxiliary forms are the same as in PlusParfait_Click, but paired with pronouns
        ' without "que".
        terminaisonSubjonctif(0) = "eusse" + Space(1)
        terminaisonSubjonctif(1) = "eusses" + Space(1)
        terminaisonSubjonctif(2) = "eût" + Space(1)
        terminaisonSubjonctif(3) = "eussions" + Space(1)
        terminaisonSubjonctif(4) = "eussiez" + Space(1)
        terminaisonSubjonctif(5) = "eussent" + Space(1)

        Dim personnes(5) As String
        personnes(0) = "j' " + vbTab + vbTab
        personnes(1) = "tu " + vbTab + vbTab
        personnes(2) = "il, elle, on" + Space(1)
        personnes(3) = "nous " + vbTab
        personnes(4) = "vous " + vbTab
        personnes(5) = "ils, elles " + vbTab

        Dim contenuText As String
        contenuText = ""


        Dim i As Integer

        For i = 0 To 5
            contenuText = contenuText + personnes(i) + Microsoft.VisualBasic.vbTab + terminaisonSubjonctif(i) + participe.Text + vbCrLf
        Next

        Conjugaison.Text = contenuText

        'Coloration des terminaisons

        Dim debut As Integer
        Dim longueur As Integer
        Dim j As Integer

        debut = 1
        j = 0
        Do While j < 6

            debut = InStr(debut + 1, Conjugaison.Text, terminaisonSubjonctif(j))
            longueur = terminaisonSubjonctif(j).Length
            Conjugaison.Select(debut - 1, longueur)
            Conjugaison.SelectionColor = Color.Blue
            j = j + 1

        Loop
    End Sub

    Private Sub Verbes_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Verbes.SelectedIndexChanged
        ' Copies the chosen verb into Aconjuguer, so the Activated handler restores the same verb
        ' when the form becomes active again.
        infinitif.Text = Verbes.SelectedItem.ToString
        Aconjuguer = infinitif.Text
        ' Drops the last three characters: "suivre" (6 characters) gives Substring(0, 3) = "sui".
        ' The infinitive needs at least three characters for this call and at least one for the
        ' first-letter Substring.
        radical.Text = infinitif.Text.Substring(0, Len(infinitif.Text) - 3)
        ' "sui" plus "vi" gives "suivi", the participle used by every compound tense.
        participe.Text = radical.Text + "vi"
        premiereL = infinitif.Text.Substring(0, 1)
    End Sub

    Private Sub TroisiemeSuivreS_Activated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        ' Runs each time the form becomes active and rebuilds the infinitive, stem, participle and
        ' premiereL from Aconjuguer, using the same derivation as the list handler.
        infinitif.Text = Aconjuguer
        radical.Text = infinitif.Text.Substring(0, Len(infinitif.Text) - 3)
        participe.Text = radical.Text + "vi"
        premiereL = infinitif.Text.Substring(0, 1)
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Closes the TroisiemeSuivre form as well as this one.
        TroisiemeSuivre.Close()
        Me.Close()
    End Sub
End Class
