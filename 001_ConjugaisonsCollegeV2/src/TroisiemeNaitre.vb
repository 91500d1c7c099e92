''' <summary>
''' Windows form that shows conjugation tables for the verb chosen in the Verbes list, or for the
''' one stored in ModuleTroisiemeGroupe.Aconjuguer when the form is activated. Both entry points
''' take the verb apart the same way: a trailing "#" is stripped, and the radical is the infinitive
''' minus its last five characters. Simple-tense buttons join each pronoun, the radical and a fixed
''' ending into Conjugaison, then colour the ending red. Compound-tense buttons join an auxiliary
''' with participe.Text, adding agreement endings, and colour the auxiliary blue. They refuse when
''' derniereL holds "#".
''' </summary>
Public Class TroisiemeNaitre


    ''' <summary>
    ''' derniereL keeps the last character of the raw list item, so "#" here still means "no
    ''' participle" after infinitif.Text has had the marker removed; the compound-tense handlers
    ''' read it.
    ''' </summary>
    Dim premiereL, derniereL As String
    Private Sub present_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles present.Click

        Dim i As Integer
        Dim texte As String
        ' Pronoun labels carry different tab counts so the radical column lines up whatever the
        ' pronoun length.
        Dim S1() As String = {"je " & vbTab & vbTab, "tu " & vbTab & vbTab, "il, elle, on ", "nous " & vbTab, "vous " & vbTab, "ils, elles " & vbTab}
        ' Every ending is space-padded to exactly 7 characters, which the fixed-width selection
        ' below depends on.
        Dim S2() As String = {"ais    ", "ais    ", "aît    ", "aissons", "aissez ", "aissent"}
        texte = ""
        For i = 0 To 5
            texte = texte & S1(i) & vbTab & radical.Text & S2(i) & vbCrLf
        Next
        Conjugaison.Text = texte
        i = 1

        ' Highlighting walks the line feeds: each one is 1-based position i, so the 7-character
        ' ending ends just before it at 0-based i-8 to i-2, hence Select(i-8, 7); this holds only
        ' if each line break in the control text is a single line feed. Each search resumes after
        ' the previous hit and stops when InStr returns 0.
        Do While i <> 0
            i = InStr(i + 1, Conjugaison.Text, vbLf)
            If i = 0 Then Exit Do
            Conjugaison.Select(i - 8, 7)
            Conjugaison.SelectionColor = Color.Red
        Loop
    End Sub

    Private Sub imparfait_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imparfait.Click
        Dim i As Integer
        Dim texte As String
        Dim S1() As String = {"je " & vbTab & vbTab, "tu " & vbTab & vbTab, "il, elle, on ", "nous " & vbTab, "vous " & vbTab, "ils, elles " & vbTab}
        ' Imparfait endings are padded to 9 characters, so the selection below uses i-10 and
        ' length 9.
        Dim S2() As String = {"aissais  ", "aissais  ", "aissait  ", "aissions ", "aissiez  ", "aissaient"}


        texte = ""
        For i = 0 To 5
            texte = texte & S1(i) & vbTab & radical.Text & S2(i) & vbCrLf
        Next
        Conjugaison.Text = texte
        i = 1
        Do While i <> 0
            i = InStr(i + 1, Conjugaison.Text, vbLf)
            If i = 0 Then Exit Do
            Conjugaison.Select(i - 10, 9)
            Conjugaison.SelectionColor = Color.Red
        Loop
    End Sub

    Private Sub futur_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles futur.Click
        Dim i As Integer
        Dim texte As String
        Dim S1() As String = {"je " & vbTab & vbTab, "tu " & vbTab & vbTab, "il, elle, on ", "nous " & vbTab, "vous " & vbTab, "ils, elles " & vbTab}
        ' Same 7-character padding as the present, so the same offsets apply.
        Dim S2() As String = {"aîtrai ", "aîtras ", "aîtra  ", "aîtrons", "aîtrez ", "aîtront"}

        texte = ""
        For i = 0 To 5
            texte = texte & S1(i) & vbTab & radical.Text & S2(i) & vbCrLf
        Next
        Conjugaison.Text = texte
        i = 1

        Do While i <> 0
            i = InStr(i + 1, Conjugaison.Text, vbLf)
            If i = 0 Then Exit Do
            Conjugaison.Select(i - 8, 7)
            Conjugaison.SelectionColor = Color.Red
        Loop

    End Sub

    Private Sub imperatif_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imperatif.Click
        Dim i As Integer
        Dim texte As String
        ' The imperative has no pronoun column, only three lines of radical plus a 7-character
        ' ending, yet the same line-feed arithmetic still finds each ending.
        Dim S2() As String = {"ais    ", "aissons", "aissez "}

        texte = ""
        For i = 0 To 2
            texte = texte & radical.Text & S2(i) & vbCrLf
        Next
        Conjugaison.Text = texte
        i = 1

        Do While i <> 0
            i = InStr(i + 1, Conjugaison.Text, vbLf)
            If i = 0 Then Exit Do
            Conjugaison.Select(i - 8, 7)
            Conjugaison.SelectionColor = Color.Red
        Loop

    End Sub


    Private Sub PasseSimple_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseSimple.Click

        Dim i As Integer
        Dim texte As String
        Dim S1() As String = {"je " & vbTab & vbTab, "tu " & vbTab & vbTab, "il, elle, on ", "nous " & vbTab, "vous " & vbTab, "ils, elles " & vbTab}
        ' Padded to 8 characters, matching Select(i-9, 8) below.
        Dim S2() As String = {"aquis   ", "aquis   ", "aquit   ", "aquîmes ", "aquîtes ", "aquirent"}

        texte = ""
        For i = 0 To 5
            texte = texte & S1(i) & vbTab & radical.Text & S2(i) & vbCrLf
        Next
        Conjugaison.Text = texte
        i = 1
        Do While i <> 0
            i = InStr(i + 1, Conjugaison.Text, vbLf)
            If i = 0 Then Exit Do
            Conjugaison.Select(i - 9, 8)
            Conjugaison.SelectionColor = Color.Red
        Loop

    End Sub

    Private Sub PasseCompose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseCompose.Click

        Dim i, longueur, j As Integer
        Dim texte As String
        ' T1 and T2 are parallel, eight entries each: il/on and elle are split, as are ils and
        ' elles, so the participle can take the right agreement.
        Dim T1() As String = {"suis ", "es ", "est ", "est ", "sommes ", "êtes ", "sont ", "sont "}
        Dim T2() As String = {"je " & vbTab & vbTab, "tu " & vbTab & vbTab, "il, on " & vbTab, "elle " & vbTab & vbTab, "nous " & vbTab, "vous " & vbTab, "ils " & vbTab & vbTab, "elles " & vbTab}


        ' With no participle, compound forms cannot be built, so a message replaces the table.
        If derniereL = "#" Then
            Conjugaison.Text = " " & "n'existe pas pour ce verbe"
            Exit Sub
        End If

        texte = ""
        ' Agreement is added by line: none for je, tu and il/on, "e" for elle, "s" for nous, vous
        ' and ils, "es" for elles.
        For i = 0 To 2
            texte = texte & T2(i) & vbTab & T1(i) & participe.Text & vbCrLf
        Next
        texte = texte & T2(3) & vbTab & T1(3) & participe.Text & "e" & vbCrLf
        For i = 4 To 6
            texte = texte & T2(i) & vbTab & T1(i) & participe.Text & "s" & vbCrLf
        Next
        texte = texte & T2(7) & vbTab & T1(7) & participe.Text & "es" & vbCrLf
        Conjugaison.Text = texte
        i = 1
        ' Each auxiliary is searched from just past the previous match, so the repeated "est " and
        ' "sont " find their second lines instead of the first. Select(i-1, ...) turns InStr's
        ' 1-based result into the control's 0-based index.
        For j = 0 To 7
            i = InStr(i + 1, Conjugaison.Text, T1(j), CompareMethod.Binary)
            longueur = T1(j).Length
            Conjugaison.Select(i - 1, longueur)
            Conjugaison.SelectionColor = Color.Blue
        Next
    End Sub

    Private Sub PlusParfait_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PlusParfait.Click

        Dim i, longueur, j As Integer
        Dim texte As String
        Dim T1() As String = {"étais ", "étais ", "était ", "était ", "étions ", "étiez ", "étaient ", "étaient "}
        ' "j' " replaces "je " because the auxiliary here starts with a vowel; the rest of the
        ' handler matches the passé composé.
        Dim T2() As String = {"j' " & vbTab & vbTab, "tu " & vbTab & vbTab, "il, on " & vbTab, "elle " & vbTab & vbTab, "nous " & vbTab, "vous " & vbTab, "ils " & vbTab & vbTab, "elles " & vbTab}

        If derniereL = "#" Then
            Conjugaison.Text = " " & "n'existe pas pour ce verbe"
            Exit Sub
        End If

        texte = ""
        For i = 0 To 2
            texte = texte & T2(i) & vbTab & T1(i) & participe.Text & vbCrLf
        Next
        texte = texte & T2(3) & vbTab & T1(3) & participe.Text & "e" & vbCrLf
        For i = 4 To 6
            texte = texte & T2(i) & vbTab & T1(i) & participe.Text & "s" & vbCrLf
        Next
        texte = texte & T2(7) & vbTab & T1(7) & participe.Text & "es" & vbCrLf
        Conjugaison.Text = texte
        i = 1
        For j = 0 To 7
            i = InStr(i + 1, Conjugaison.Text, T1(j), CompareMethod.Binary)
            longueur = T1(j).Length
            Conjugaison.Select(i - 1, longueur)
            Conjugaison.SelectionColor = Color.Blue
        Next
    End Sub

    Private Sub PasseAnterieur_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseAnterieur.Click

        Dim i, longueur, j As Integer
        Dim texte As String
        ' "fus  " and "fut  " carry two trailing spaces, and the blue selection covers that whole
        ' padded length.
        Dim T1() As String = {"fus  ", "fus  ", "fut  ", "fut  ", "fûmes ", "fûtes ", "furent ", "furent "}
        Dim T2() As String = {"je " & vbTab & vbTab, "tu " & vbTab & vbTab, "il, on " & vbTab, "elle " & vbTab & vbTab, "nous " & vbTab, "vous " & vbTab, "ils " & vbTab & vbTab, "elles " & vbTab}

        If derniereL = "#" Then
            Conjugaison.Text = " " & "n'existe pas pour ce verbe"
            Exit Sub
        End If

        texte = ""
        For i = 0 To 2
            texte = texte & T2(i) & vbTab & T1(i) & participe.Text & vbCrLf
        Next
        texte = texte & T2(3) & vbTab & T1(3) & participe.Text & "e" & vbCrLf
        For i = 4 To 6
            texte = texte & T2(i) & vbTab & T1(i) & participe.Text & "s" & vbCrLf
        Next
        texte = texte & T2(7) & vbTab & T1(7) & participe.Text & "es" & vbCrLf
        Conjugaison.Text = texte
        i = 1
        For j = 0 To 7
            i = InStr(i + 1, Conjugaison.Text, T1(j), CompareMethod.Binary)
            longueur = T1(j).Length
            Conjugaison.Select(i - 1, longueur)
            Conjugaison.SelectionColor = Color.Blue
        Next


    End Sub

    Private Sub FuturAnterieur_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FuturAnterieur.Click

        Dim i, longueur, j As Integer
        Dim texte As String
        ' Same layout and blue auxiliary highlight as the other compound tenses, with the future
        ' of être as the auxiliary.
        Dim T1() As String = {"serai ", "seras ", "sera ", "sera ", "serons ", "serez ", "seront ", "seront "}
        Dim T2() As String = {"je " & vbTab & vbTab, "tu " & vbTab & vbTab, "il, on " & vbTab, "elle " & vbTab & vbTab, "nous " & vbTab, "vous " & vbTab, "ils " & vbTab & vbTab, "elles " & vbTab}

        If derniereL = "#" Then
            Conjugaison.Text = " " & "n'existe pas pour ce verbe"
            Exit Sub
        End If

        texte = ""
        For i = 0 To 2
            texte = texte & T2(i) & vbTab & T1(i) & participe.Text & vbCrLf
        Next
        texte = texte & T2(3) & vbTab & T1(3) & participe.Text & "e" & vbCrLf
        For i = 4 To 6
            texte = texte & T2(i) & vbTab & T1(i) & participe.Text & "s" & vbCrLf
        Next
        texte = texte & T2(7) & vbTab & T1(7) & participe.Text & "es" & vbCrLf
        Conjugaison.Text = texte
        i = 1
        For j = 0 To 7
            i = InStr(i + 1, Conjugaison.Text, T1(j), CompareMethod.Binary)
            longueur = T1(j).Length
            Conjugaison.Select(i - 1, longueur)
            Conjugaison.SelectionColor = Color.Blue
        Next
    End Sub

    ''' <summary>
    ''' Derives every field from the chosen item and saves the raw item, still with any "#", in
    ''' ModuleTroisiemeGroupe.Aconjuguer, so Activated can rebuild the same state later. Example:
    ''' "connaître" (9 characters) gives radical "conn" and participle "conné"; "connaître#" gives
    ''' infinitive "connaître" and an empty participle. The item needs at least five characters
    ''' after any "#" is removed.
    ''' </summary>
    Private Sub Verbes_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Verbes.SelectedIndexChanged

        infinitif.Text = Verbes.SelectedItem.ToString
        ModuleTroisiemeGroupe.Aconjuguer = infinitif.Text
        ' The marker test must run on the raw text, before the "#" is stripped below.
        derniereL = infinitif.Text.Substring(Len(infinitif.Text) - 1, 1)

        If derniereL = "#" Then
            infinitif.Text = infinitif.Text.Substring(0, Len(infinitif.Text) - 1)
            ' The radical is cut from the stripped infinitive, so the "#" does not shift the
            ' five-character cut.
            radical.Text = infinitif.Text.Substring(0, Len(infinitif.Text) - 5)
            participe.Text = ""

        Else
            radical.Text = infinitif.Text.Substring(0, Len(infinitif.Text) - 5)
            participe.Text = radical.Text & "é"
        End If

        premiereL = infinitif.Text.Substring(0, 1)
    End Sub

    ''' <summary>
    ''' Runs each time the form regains focus, for example after the subjonctif form, and rebuilds
    ''' infinitif, radical and participe from the shared Aconjuguer value with the same rules as the
    ''' list handler. The value must be non-empty and keep the same length rule.
    ''' </summary>
    Private Sub TroisiemeNaitre_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated

        infinitif.Text = ModuleTroisiemeGroupe.Aconjuguer
        derniereL = infinitif.Text.Substring(Len(infinitif.Text) - 1, 1)

        If derniereL = "#" Then
            infinitif.Text = infinitif.Text.Substring(0, Len(infinitif.Text) - 1)
            radical.Text = infinitif.Text.Substring(0, Len(infinitif.Text) - 5)
            participe.Text = ""
        Else
            radical.Text = infinitif.Text.Substring(0, Len(infinitif.Text) - 5)
            participe.Text = radical.Text & "é"
        End If
        premiereL = infinitif.Text.Substring(0, 1)
    End Sub

    Private Sub BtnSubjonctif_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSubjonctif.Click

        ' Opens the default instance of the subjonctif form, which can read the verb through the
        ' shared Aconjuguer value.
        My.Forms.TroisiemeNaitreS.Show()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Closes the subjonctif form before this one, so it does not stay open once this form is
        ' closed.
        My.Forms.TroisiemeNaitreS.Close()
        Me.Close()
    End Sub

    
End Class
