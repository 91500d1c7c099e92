''' <summary>
''' A form that conjugates a verb of the frire pattern in the indicative and imperative and shows
''' the result in the Conjugaison rich-text box. Choosing a verb in Verbes, or activating the form,
''' derives the radical, the participle and the first letter from the infinitive; each tense button
''' then builds one line per person from these and recolors part of each line. The infinitive is
''' also stored in ModuleTroisiemeGroupe.Aconjuguer, so it survives reactivation. The subjunctive is
''' handled by the separate TroisiemeFrireS form, which this form opens and closes.
''' </summary>
Public Class TroisiemeFrire
    ''' <summary>
    ''' First character of the infinitive, set by Verbes_SelectedIndexChanged and
    ''' TroisiemeFrire_Activated; a tense clicked before either has run sees Nothing and never takes
    ''' the elided pronoun.
    ''' </summary>
    Dim premiereL As String
    ''' <summary>
    ''' Tabs line the verb forms up in one column; entry 6 is the elided first-person pronoun, used
    ''' in place of entry 0 before a vowel.
    ''' </summary>
    Dim pronom() As String = {"je " & vbTab & vbTab, "tu " & vbTab & vbTab, "il, elle, on ", "nous " & vbTab, "vous " & vbTab, "ils, elles " & vbTab, "j' " & vbTab & vbTab}


    'Ce sub correspondant à la conjugaison du verbe frire au présent de l'inficatif
    Private Sub present_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles present.Click
        ' Every ending is padded with spaces to five characters so that the coloring loop below
        ' can use one fixed offset on every row.
        Dim verbe() As String = {"is   ", "is   ", "it   ", "isons", "isez ", "isent"}
        Dim conjug As String = ""
        Dim i As Integer = 0
        Do
            ' For the infinitive frire itself, only the three singular persons are produced, so
            ' the loop stops once i reaches 3.
            If infinitif.Text = "frire" And i > 2 Then Exit Do
            ' The vowel test applies only to the first person and is case-sensitive: a lowercase
            ' a, e, i, o, u or é gives "j' ", while any other first letter, uppercase included,
            ' keeps "je ".
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And i = 0 Then
                conjug = conjug & pronom(6) & vbTab & radical.Text & verbe(i) & vbCrLf
            Else
                conjug = conjug & pronom(i) & vbTab & radical.Text & verbe(i) & vbCrLf
            End If
            i = i + 1
        Loop Until i > 5
        Conjugaison.Text = conjug

        ' Ce sub suivant est une routine permettant de mettre en couleur les pronoms pesonnels et le verbe conjugué 
        Dim placeCar As Integer = 1
        ' Each row ends in vbCrLf, so finding each line feed locates the end of one conjugated
        ' form; the search starts at placeCar + 1, just past the previous line feed, and stops
        ' when InStr returns 0.
        Do Until placeCar = 0
            placeCar = InStr(placeCar + 1, Conjugaison.Text, vbLf)
            If placeCar = 0 Then Exit Do
            ' InStr is 1-based and Select is 0-based, so placeCar - 6 with length 5 selects the
            ' five characters ending at the carriage return of that row.
            Conjugaison.Select(placeCar - 6, 5)
            Conjugaison.SelectionColor = Color.Red
        Loop
    End Sub

    'Ce sub correspondant à la conjugaison du verbe frire à l'imparfait
    Private Sub imparfait_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imparfait.Click
        ' Imparfait endings are padded to seven characters, the length of "isaient", which is why
        ' this loop uses an offset of 8 and a length of 7 instead of 6 and 5.
        Dim verbe() As String = {"isais  ", "isais  ", "isait  ", "isions ", "isiez  ", "isaient"}
        Dim conjug As String = ""
        Dim i As Integer = 0
        Do
            If infinitif.Text = "frire" And i > 2 Then Exit Do
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And i = 0 Then
                conjug = conjug & pronom(6) & vbTab & radical.Text & verbe(i) & vbCrLf
            Else
                conjug = conjug & pronom(i) & vbTab & radical.Text & verbe(i) & vbCrLf
            End If
            i = i + 1
        Loop Until i > 5
        Conjugaison.Text = conjug

        ' Ce sub suivant est une routine permettant de mettre en couleur les pronoms pesonnels et le verbe conjugué 
        Dim placeCar As Integer = 1
        Do Until placeCar = 0
            placeCar = InStr(placeCar + 1, Conjugaison.Text, vbLf)
            If placeCar = 0 Then Exit Do
            Conjugaison.Select(placeCar - 8, 7)
            Conjugaison.SelectionColor = Color.Red
        Loop
    End Sub

    'Ce sub correspondant à la conjugaison du verbe frire au futur
    Private Sub futur_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles futur.Click
        ' Future endings are built on the radical like the present, so for frire the first row
        ' reads "je", tabs, then "frirai ".
        Dim verbe() As String = {"irai ", "iras ", "ira  ", "irons", "irez ", "iront"}
        Dim conjug As String = ""
        Dim i As Integer = 0
        Do
            If infinitif.Text = "frire" And i > 2 Then Exit Do
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And i = 0 Then
                conjug = conjug & pronom(6) & vbTab & radical.Text & verbe(i) & vbCrLf
            Else
                conjug = conjug & pronom(i) & vbTab & radical.Text & verbe(i) & vbCrLf
            End If
            i = i + 1
        Loop Until i > 5
        Conjugaison.Text = conjug

        ' Ce sub suivant est une routine permettant de mettre en couleur les pronoms pesonnels et le verbe conjugué 
        Dim placeCar As Integer = 1
        Do Until placeCar = 0
            placeCar = InStr(placeCar + 1, Conjugaison.Text, vbLf)
            If placeCar = 0 Then Exit Do
            Conjugaison.Select(placeCar - 6, 5)
            Conjugaison.SelectionColor = Color.Red
        Loop
    End Sub

    'Ce sub correspondant à la conjugaison du verbe frire a l'impératif
    Private Sub imperatif_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imperatif.Click
        ' Imperative rows carry no pronoun: the radical plus one of three endings, padded to five
        ' characters for the coloring loop.
        Dim verbe() As String = {"is   ", "isons", "isez "}
        Dim conjug As String = ""
        Dim i As Integer = 0
        Do
            ' For frire itself, only the first imperative form is written.
            If infinitif.Text = "frire" And i > 0 Then Exit Do
            conjug = conjug & radical.Text & verbe(i) & vbCrLf
            i = i + 1
        Loop Until i > 2
        Conjugaison.Text = conjug
        ' Ce sub suivant est une routine permettant de mettre en couleur les pronoms pesonnels et le verbe conjugué 
        Dim placeCar As Integer = 1
        Do Until placeCar = 0
            placeCar = InStr(placeCar + 1, Conjugaison.Text, vbLf)
            If placeCar = 0 Then Exit Do
            Conjugaison.Select(placeCar - 6, 5)
            Conjugaison.SelectionColor = Color.Red
        Loop
    End Sub

    'Ce sub correspondant à la conjugaison du verbe frire au passé simple de l'indicatif
    Private Sub PasseSimple_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseSimple.Click
        ' Passé simple rows are built from the full radical, following the same per-person pattern
        ' and frire cutoff as the present.
        Dim verbe() As String = {"is   ", "is   ", "it   ", "îmes ", "îtes ", "irent"}
        Dim racine As String = radical.Text.Substring(0, Len(radical.Text) - 1)
        Dim conjug As String = ""
        Dim i As Integer = 0
        Do
            If infinitif.Text = "frire" And i > 2 Then Exit Do
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And i = 0 Then
                conjug = conjug & pronom(6) & vbTab & radical.Text & verbe(i) & vbCrLf
            Else
                conjug = conjug & pronom(i) & vbTab & radical.Text & verbe(i) & vbCrLf
            End If
            i = i + 1
        Loop Until i > 5
        Conjugaison.Text = conjug
        ' Ce sub suivant est une routine permettant de mettre en couleur les pronoms pesonnels et le verbe conjugué 
        Dim placeCar As Integer = 1
        Do Until placeCar = 0
            placeCar = InStr(placeCar + 1, Conjugaison.Text, vbLf)
            If placeCar = 0 Then Exit Do
            Conjugaison.Select(placeCar - 6, 5)
            Conjugaison.SelectionColor = Color.Red
        Loop
    End Sub

    'Ce sub correspondant à la conjugaison du verbe frire au passé composé
    Private Sub PasseCompose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseCompose.Click
        ' Compound tenses pair an auxiliary with the participle; each auxiliary keeps its trailing
        ' space so the search below matches the whole word followed by its separator.
        Dim verbe() As String = {"ai ", "as ", "a ", "avons ", "avez ", "ont "}
        ' This local array hides the class-level pronom and always starts with "j' ", since every
        ' auxiliary form used here begins with a vowel.
        Dim pronom() As String = {"j' " & vbTab & vbTab, "tu " & vbTab & vbTab, "il, elle, on ", "nous " & vbTab, "vous " & vbTab, "ils, elles " & vbTab}
        Dim longueurChaine, position, i As Integer
        Dim conjug As String = ""
        i = 0
        Do
            ' The same frire cutoff is repeated in the coloring loop below so that both loops stop
            ' at the same row.
            If infinitif.Text = "frire" And i > 2 Then Exit Do
            conjug = conjug & pronom(i) & vbTab & verbe(i) & participe.Text & vbCrLf
            i = i + 1
        Loop Until i > 5
        Conjugaison.Text = conjug
        position = 1
        i = 0
        Do
            If infinitif.Text = "frire" And i > 2 Then Exit Do
            ' Each search starts just past the previous match, so auxiliaries are found in row
            ' order; with the plus-que-parfait, the second "avais " is therefore found on the tu
            ' row, not again on the first row.
            position = InStr(position + 1, Conjugaison.Text, verbe(i))
            longueurChaine = verbe(i).Length
            ' Position - 1 turns the 1-based InStr result into the 0-based start that Select
            ' expects, and the selection length is the auxiliary plus its space.
            Conjugaison.Select(position - 1, longueurChaine)
            Conjugaison.SelectionColor = Color.Blue
            i = i + 1
        Loop Until i > 5
    End Sub

    'Ce sub correspondant à la conjugaison du verbe frire au plus-que-parfait
    Private Sub PlusParfait_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PlusParfait.Click
        ' Same build-then-color sequence as the passé composé, with the imparfait of avoir as
        ' auxiliary.
        Dim verbe() As String = {"avais ", "avais ", "avait ", "avions ", "aviez ", "avaient "}
        Dim pronom() As String = {"j' " & vbTab & vbTab, "tu " & vbTab & vbTab, "il, elle, on ", "nous " & vbTab, "vous " & vbTab, "ils, elles " & vbTab}
        Dim longueurChaine, position, i As Integer
        Dim conjug As String = ""
        i = 0
        Do
            If infinitif.Text = "frire" And i > 2 Then Exit Do
            conjug = conjug & pronom(i) & vbTab & verbe(i) & participe.Text & vbCrLf
            i = i + 1
        Loop Until i > 5
        Conjugaison.Text = conjug
        position = 1
        i = 0
        Do
            If infinitif.Text = "frire" And i > 2 Then Exit Do
            position = InStr(position + 1, Conjugaison.Text, verbe(i))
            longueurChaine = verbe(i).Length
            Conjugaison.Select(position - 1, longueurChaine)
            Conjugaison.SelectionColor = Color.Blue
            i = i + 1
        Loop Until i > 5
    End Sub

    'Ce sub correspondant à la conjugaison du verbe frire au passé antérieur
    Private Sub PasseAnterieur_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseAnterieur.Click
        ' Passé antérieur auxiliaries carry circumflexes in the plural, which InStr matches
        ' literally against the text just written.
        Dim verbe() As String = {"eus ", "eus ", "eut ", "eûmes ", "eûtes ", "eurent "}
        Dim pronom() As String = {"j' " & vbTab & vbTab, "tu " & vbTab & vbTab, "il, elle, on ", "nous " & vbTab, "vous " & vbTab, "ils, elles " & vbTab}
        Dim longueurChaine, position, i As Integer
        Dim conjug As String = ""
        i = 0
        Do
            If infinitif.Text = "frire" And i > 2 Then Exit Do
            conjug = conjug & pronom(i) & vbTab & verbe(i) & participe.Text & vbCrLf
            i = i + 1
        Loop Until i > 5
        Conjugaison.Text = conjug
        position = 1
        i = 0
        Do
            If infinitif.Text = "frire" And i > 2 Then Exit Do
            position = InStr(position + 1, Conjugaison.Text, verbe(i))
            longueurChaine = verbe(i).Length
            Conjugaison.Select(position - 1, longueurChaine)
            Conjugaison.SelectionColor = Color.Blue
            i = i + 1
        Loop Until i > 5
    End Sub

    'Ce sub correspondant à la conjugaison du verbe frire au futur antérieur
    Private Sub FuturAnterieur_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FuturAnterieur.Click
        ' Futur antérieur uses the future of avoir; its rows are colored blue in order, just as in
        ' the other compound tenses.
        Dim verbe() As String = {"aurai ", "auras ", "aura ", "aurons ", "aurez ", "auront "}
        Dim pronom() As String = {"j' " & vbTab & vbTab, "tu " & vbTab & vbTab, "il, elle, on ", "nous " & vbTab, "vous " & vbTab, "ils, elles " & vbTab}
        Dim longueurChaine, position, i As Integer
        Dim conjug As String = ""
        i = 0
        Do
            If infinitif.Text = "frire" And i > 2 Then Exit Do
            conjug = conjug & pronom(i) & vbTab & verbe(i) & participe.Text & vbCrLf
            i = i + 1
        Loop Until i > 5
        Conjugaison.Text = conjug
        position = 1
        i = 0
        Do
            If infinitif.Text = "frire" And i > 2 Then Exit Do
            position = InStr(position + 1, Conjugaison.Text, verbe(i))
            longueurChaine = verbe(i).Length
            Conjugaison.Select(position - 1, longueurChaine)
            Conjugaison.SelectionColor = Color.Blue
            i = i + 1
        Loop Until i > 5
    End Sub

    Private Sub Verbes_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Verbes.SelectedIndexChanged
        ' Whatever text the list item shows becomes the infinitive; it is copied to the module so
        ' that TroisiemeFrire_Activated can restore it later.
        infinitif.Text = Verbes.SelectedItem.ToString
        ModuleTroisiemeGroupe.Aconjuguer = infinitif.Text
        ' Dropping the last three characters gives the radical, for example "frire" gives "fr"; an
        ' infinitive shorter than three characters makes Substring throw
        ' ArgumentOutOfRangeException.
        radical.Text = infinitif.Text.Substring(0, Len(infinitif.Text) - 3)
        ' Participle is radical plus "it", so "fr" gives "frit"; the compound tenses append it
        ' after the auxiliary.
        participe.Text = radical.Text & "it"
        ' Substring(0, 1) throws on an empty infinitive, so the text must be non-empty before this
        ' runs.
        premiereL = infinitif.Text.Substring(0, 1)
    End Sub
    Private Sub TroisiemeFrire_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' Runs on every activation, including a return from the subjunctive form, and rebuilds all
        ' derived fields from the stored infinitive, so any selection made only on screen is
        ' replaced by the module value.
        infinitif.Text = ModuleTroisiemeGroupe.Aconjuguer
        radical.Text = infinitif.Text.Substring(0, Len(infinitif.Text) - 3)
        participe.Text = radical.Text & "it"
        premiereL = infinitif.Text.Substring(0, 1)
    End Sub
    Private Sub BtnSubjonctif_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSubjonctif.Click
        ' Opens the default instance of the subjunctive form, which reads the verb itself rather
        ' than receiving it from here.
        With TroisiemeFrireS
            .Show()
        End With
    End Sub
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Closing the subjunctive form first means that leaving this form does not leave the other
        ' one open.
        TroisiemeFrireS.Close()
        Me.Close()
    End Sub
End Class
