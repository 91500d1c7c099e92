''' <summary>
''' Fills a rich text box with six-line conjugation tables for the verb shown in the infinitive box,
''' one button per tense. On load, the infinitive is split into a radical (all but its last six
''' characters), a participle (radical plus "u") and its first letter, kept in premiereL. Every
''' button handler reads these, so they depend on Load having run first. Simple-tense handlers join
''' the radical to fixed-width endings and colour each ending red by counting back from each line
''' break. Compound-tense handlers put an auxiliary form before the participle and colour that form
''' blue by searching for it, and each click replaces the whole text.
''' </summary>
Public Class TroisiemePouvoirS
    ''' <summary>
    ''' First character of the infinitive, set in Load; a lowercase vowel or "é" switches the
    ''' first-person line to the elided pronoun.
    ''' </summary>
    Dim premiereL As String

    Private Sub present_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles present.Click
        Dim terminaison(5) As String
        Dim tousPronoms() As String
        Dim chaine As String

        ' Every ending is padded with spaces to eight characters, the width the colouring loop
        ' selects; an ending of another length would shift the red span.
        terminaison(0) = "uisse   "
        terminaison(1) = "uisses  "
        terminaison(2) = "uisse   "
        terminaison(3) = "uissions"
        terminaison(4) = "uissiez "
        terminaison(5) = "uissent "

        ' Index 6 holds the elided first-person pronoun; it is used only for row 0 when premiereL
        ' is a vowel, so the loop still writes six lines.
        tousPronoms = New String(6) {"que je " & vbTab & vbTab, "que tu " & vbTab & vbTab, "qu'il, elle, on ", "que nous " & vbTab, "que vous " & vbTab, "qu'ils, elles " & vbTab, "que j' " & vbTab & vbTab}
        
        chaine = ""

        Dim i As Integer = 0
        Do
            ' Only lowercase vowels and "é" match; an infinitive starting with an uppercase vowel
            ' keeps "que je ".
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And i = 0 Then
                chaine = chaine & tousPronoms(6) & vbTab & radical.Text & terminaison(i) & vbCrLf
            Else
                chaine = chaine & tousPronoms(i) & vbTab & radical.Text & terminaison(i) & vbCrLf
            End If
            i = i + 1
        Loop Until i > 5

        Conjugaison.Text = chaine
        
        ' The rich text box keeps each vbCrLf as a single vbLf, so InStr's 1-based position p of a
        ' line feed puts the ending at 0-based index p - 9: for a line feed at p = 30 the
        ' selection covers indices 21 to 28. The loop stops when InStr returns 0 after the last
        ' line.
        Dim p As Integer = 1
        While p <> 0
            p = InStr(p + 1, Conjugaison.Text, vbLf)

            If p = 0 Then
                Exit While
            Else
                Conjugaison.Select(p - 9, 8)
                Conjugaison.SelectionColor = Color.Red
            End If
        End While
    End Sub
    Private Sub imparfait_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imparfait.Click
        Dim terminaison(5) As String
        Dim tousPronoms() As String
        Dim chaine As String

        ' These endings are seven characters wide, matching Select(p - 8, 7) below; "ût" is padded
        ' with five spaces to reach that width.
        terminaison(0) = "usse   "
        terminaison(1) = "usses  "
        terminaison(2) = "ût     "
        terminaison(3) = "ussions"
        terminaison(4) = "ussiez "
        terminaison(5) = "ussent "

        tousPronoms = New String(6) {"que je " & vbTab & vbTab, "que tu " & vbTab & vbTab, "qu'il, elle, on ", "que nous " & vbTab, "que vous " & vbTab, "qu'ils, elles " & vbTab, "que j' " & vbTab & vbTab}

        chaine = ""

        Dim i As Integer = 0
        Do
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And i = 0 Then
                chaine = chaine & tousPronoms(6) & vbTab & radical.Text & terminaison(i) & vbCrLf
            Else
                chaine = chaine & tousPronoms(i) & vbTab & radical.Text & terminaison(i) & vbCrLf
            End If
            i = i + 1
        Loop Until i > 5

        Conjugaison.Text = chaine

        Dim p As Integer = 1
        While p <> 0
            p = InStr(p + 1, Conjugaison.Text, vbLf)

            If p = 0 Then
                Exit While
            Else
                Conjugaison.Select(p - 8, 7)
                Conjugaison.SelectionColor = Color.Red
            End If
        End While
    End Sub
    Private Sub Passe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Passe.Click
        Dim terminaison(5) As String
        Dim tousPronoms() As String
        Dim chaine As String

        Dim i, longueur As Integer

        ' These are auxiliary forms with a trailing space, placed before the participle; their
        ' lengths differ, so they are located by search rather than by a fixed offset.
        terminaison(0) = "aie "
        terminaison(1) = "aies "
        terminaison(2) = "ait "
        terminaison(3) = "ayons "
        terminaison(4) = "ayez "
        terminaison(5) = "aient "

        ' Only six pronouns: the first person always uses the elided "que j' ", whatever premiereL
        ' holds.
        tousPronoms = New String(5) {"que j' " & vbTab & vbTab, "que tu " & vbTab & vbTab, "qu'il, elle, on ", "que nous " & vbTab, "que vous " & vbTab, "qu'ils, elles " & vbTab}
        chaine = ""

        For i = 0 To 5
            chaine = chaine & tousPronoms(i) & vbTab & terminaison(i) & participe.Text & vbCrLf
        Next

        Conjugaison.Text = chaine


        ' i carries the previous match position, so each InStr starts just after it and finds form
        ' j on the following line. InStr is 1-based, hence Select(i - 1, ...), and the selected
        ' length includes the trailing space.
        i = 1
        For j As Integer = 0 To 5
            i = InStr(i + 1, Conjugaison.Text, terminaison(j))
            longueur = terminaison(j).Length

            Conjugaison.Select(i - 1, longueur)
            Conjugaison.SelectionColor = Color.Blue
        Next
    End Sub
    Private Sub PlusParfait_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PlusParfait.Click
        Dim terminaison(5) As String
        Dim tousPronoms() As String
        Dim chaine As String

        Dim i, longueur As Integer

        ' Same layout as the past tense, with these forms before the participle and the "que"
        ' pronouns.
        terminaison(0) = "eusse "
        terminaison(1) = "eusses "
        terminaison(2) = "eût "
        terminaison(3) = "eussions "
        terminaison(4) = "eussiez "
        terminaison(5) = "eussent "

        tousPronoms = New String(5) {"que j' " & vbTab & vbTab, "que tu " & vbTab & vbTab, "qu'il, elle, on ", "que nous " & vbTab, "que vous " & vbTab, "qu'ils, elles " & vbTab}
        chaine = ""

        For i = 0 To 5
            chaine = chaine & tousPronoms(i) & vbTab & terminaison(i) & participe.Text & vbCrLf
        Next

        Conjugaison.Text = chaine

        i = 1
        For j As Integer = 0 To 5
            i = InStr(i + 1, Conjugaison.Text, terminaison(j))
            longueur = terminaison(j).Length

            Conjugaison.Select(i - 1, longueur)
            Conjugaison.SelectionColor = Color.Blue
        Next
    End Sub

    Private Sub presentC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles presentC.Click
        Dim terminaison(5) As String
        Dim tousPronoms() As String
        Dim chaine As String


        ' Nine-character endings, matching Select(j - 10, 9) below; "ourraient" fills the width
        ' with no padding.
        terminaison(0) = "ourrais  "
        terminaison(1) = "ourrais  "
        terminaison(2) = "ourrait  "
        terminaison(3) = "ourrions "
        terminaison(4) = "ourriez  "
        terminaison(5) = "ourraient"

        ' Same pronoun layout as the subjunctive handlers, but without "que"; index 6 is the
        ' elided "j' ".
        tousPronoms = New String(6) {"je " & vbTab & vbTab, "tu " & vbTab & vbTab, "il, elle, on ", "nous " & vbTab, "vous " & vbTab, "ils, elles " & vbTab, "j' " & vbTab & vbTab}
        chaine = ""


        Dim i As Integer = 0
        Do
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And i = 0 Then
                chaine = chaine & tousPronoms(6) & vbTab & radical.Text & terminaison(i) & vbCrLf
            Else
                chaine = chaine & tousPronoms(i) & vbTab & radical.Text & terminaison(i) & vbCrLf
            End If
            i = i + 1
        Loop Until i > 5

        Conjugaison.Text = chaine


        ' Same line-feed walk as the present subjunctive, with a selection one wider for
        ' nine-character endings: a line feed at j = 30 colours indices 20 to 28.
        Dim j As Integer = 1
        While j <> 0
            j = InStr(j + 1, Conjugaison.Text, vbLf)

            If j = 0 Then
                Exit While
            Else
                Conjugaison.Select(j - 10, 9)
                Conjugaison.SelectionColor = Color.Red
            End If
        End While
    End Sub
    Private Sub PasseC1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseC1.Click
        Dim terminaison(5) As String
        Dim tousPronoms() As String
        Dim chaine As String

        Dim i, longueur As Integer

        ' Conditional auxiliary forms, found by search and coloured blue like the other compound
        ' tenses.
        terminaison(0) = "aurais "
        terminaison(1) = "aurais "
        terminaison(2) = "aurait "
        terminaison(3) = "aurions "
        terminaison(4) = "auriez "
        terminaison(5) = "auraient "

        tousPronoms = New String(5) {"j' " & vbTab & vbTab, "tu " & vbTab & vbTab, "il, elle, on ", "nous " & vbTab, "vous " & vbTab, "ils, elles " & vbTab}
        chaine = ""

        For i = 0 To 5
            chaine = chaine & tousPronoms(i) & vbTab & terminaison(i) & participe.Text & vbCrLf
        Next

        Conjugaison.Text = chaine


        i = 1
        For j As Integer = 0 To 5
            i = InStr(i + 1, Conjugaison.Text, terminaison(j))
            longueur = terminaison(j).Length

            Conjugaison.Select(i - 1, longueur)
            Conjugaison.SelectionColor = Color.Blue
        Next
    End Sub
    Private Sub PasseC2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseC2.Click
        Dim terminaison(5) As String
        Dim tousPronoms() As String
        Dim chaine As String

        Dim i, longueur As Integer

        terminaison(0) = "eusse "
        terminaison(1) = "eusses "
        terminaison(2) = "eût "
        terminaison(3) = "eussions "
        terminaison(4) = "eussiez "
        terminaison(5) = "eussent "

        ' Pronouns lack "que", but the auxiliary forms are the same as in PlusParfait.
        tousPronoms = New String(5) {"j' " & vbTab & vbTab, "tu " & vbTab & vbTab, "il, elle, on ", "nous " & vbTab, "vous " & vbTab, "ils, elles " & vbTab}
        chaine = ""

        For i = 0 To 5
            chaine = chaine & tousPronoms(i) & vbTab & terminaison(i) & participe.Text & vbCrLf
        Next

        Conjugaison.Text = chaine

        i = 1
        For j As Integer = 0 To 5
            i = InStr(i + 1, Conjugaison.Text, terminaison(j))
            longueur = terminaison(j).Length

            Conjugaison.Select(i - 1, longueur)
            Conjugaison.SelectionColor = Color.Blue
        Next
    End Sub

    Private Sub TroisiemePouvoirS_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        infinitif.Text = Aconjuguer
        ' The radical drops the last six characters of the infinitive: a nine-character infinitive
        ' leaves three. An infinitive shorter than six characters makes Substring throw.
        radical.Text = (infinitif.Text).Substring(0, Len(infinitif.Text) - 6)
        ' Participle used by every compound-tense handler after its auxiliary form.
        participe.Text = radical.Text & "u"

        ' Read by the simple-tense handlers to choose the elided first-person pronoun.
        premiereL = infinitif.Text.Substring(0, 1)
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Closes the TroisiemePouvoir form before this one, so the button leaves both windows
        ' closed.
        TroisiemePouvoir.Close()
        Me.Close()
    End Sub
End Class
