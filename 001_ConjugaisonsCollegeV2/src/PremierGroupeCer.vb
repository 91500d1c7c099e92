''' <summary>
''' Shows the conjugation of a French first-group verb ending in "cer" in a rich text box, one tense
''' per button. When a verb is picked in the list, or the form is activated, the infinitive is split
''' into a radical and a participle, and the first letter, last character and stem variants are kept
''' in fields. Every tense handler reads those fields, builds one line per person and writes the
''' block into Conjugaison. It then colours the ending red, or the auxiliary blue, by selecting text
''' at computed positions. The fields must therefore be filled before any tense button is clicked.
''' </summary>
Public Class PremierGroupeCer
    ''' <summary>
    ''' True only when the radical ends in "e". The future then uses radi1, the stem with è, instead
    ''' of the plain radical.
    ''' </summary>
    Private peser As Boolean
    ''' <summary>
    ''' Stem for the forms that take a grave accent: the radical with its final "é" or "e" replaced
    ''' by "è", or the radical unchanged when it ends in neither.
    ''' </summary>
    Private radi1 As String
    Private radi2 As String
    ''' <summary>
    ''' First letter of the infinitive. When it is a vowel or "é", the first person singular uses
    ''' "j'" instead of "je".
    ''' </summary>
    Private premiereL As String
    ''' <summary>
    ''' Last character of the selected entry. "*" marks a verb conjugated with être in the compound
    ''' tenses; any other character selects avoir.
    ''' </summary>
    Private derniereL As String
    ''' <summary>
    ''' Plain radical: the infinitive without its last three characters.
    ''' </summary>
    Private radi As String
    ''' <summary>
    ''' Indexes 0 to 5 are the six persons in order, and index 6 is the elided "j'". The tabs pad
    ''' each pronoun so the verb forms line up in one column.
    ''' </summary>
    Private pronom() As String = {"je " & vbTab & vbTab, "tu " & vbTab & vbTab, "il, elle, on ", "nous " & vbTab, "vous " & vbTab, "ils, elles " & vbTab, "j' " & vbTab & vbTab}

    Private Sub present_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles present.Click
        Dim i As Integer
        Dim chaine As String
        ' Every ending is padded with spaces to exactly four characters, so the red selection
        ' below covers the same width on every line.
        Dim terminaison() As String = {"ce  ", "ces ", "ce  ", "çons", "cez ", "cent"}

        chaine = ""

        For i = 0 To 2 'les 3 premières personnes du présent 
            ' Elision applies only to i = 0. For example, "épicer" gives "j'" while "tu" is never
            ' changed.
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And i = 0 Then
                ' The singular persons use radi1. A verb whose radical ends in e or é, such as
                ' "dépecer", therefore gets "dépèce".
                chaine = chaine & pronom(6) & vbTab & radi1 & terminaison(i) & vbCrLf
            Else
                chaine = chaine & pronom(i) & vbTab & radi1 & terminaison(i) & vbCrLf
            End If
        Next
        For i = 3 To 5 'les 3 dernières personnes du présent 
            If i = 5 Then
                ' The third person plural also takes the accented stem, while nous and vous keep
                ' the plain radical.
                chaine = chaine & pronom(i) & vbTab & radi1 & terminaison(i) & vbCrLf
            Else
                chaine = chaine & pronom(i) & vbTab & radi & terminaison(i) & vbCrLf
            End If

        Next
        Conjugaison.Text = chaine
        ' mise en rouge de la terminaison

        Dim deb2 As Integer = 1
        Dim longueur As Integer = 4
        ' Each pass finds the next line feed after the previous one. The search starts at deb2 +
        ' 1, so the same line feed is not found twice. When InStr returns 0, no line is left and
        ' the loop ends.
        While (deb2 <> 0)
            deb2 = InStr(deb2 + 1, Conjugaison.Text, vbLf)
            If deb2 = 0 Then Exit While
            ' InStr is 1-based. The rich text box keeps a single line-feed character per line
            ' break, so the four padded ending characters sit at 0-based positions deb2 - 5 to
            ' deb2 - 2, just before the line feed.
            Conjugaison.Select(deb2 - 5, longueur)
            Conjugaison.SelectionColor = Color.Red
        End While

    End Sub

    Private Sub imparfait_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imparfait.Click
        Dim i As Integer
        Dim chaine As String
        ' All imperfect endings are padded to six characters to match the red window width of 6
        ' below.
        Dim terminaison() As String = {"çais  ", "çais  ", "çait  ", "cions ", "ciez  ", "çaient"}

        chaine = ""


        For i = 0 To 5
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And i = 0 Then
                ' The imperfect keeps the plain radical for every person. Only the pronoun changes
                ' for a vowel-initial verb.
                chaine = chaine & pronom(6) & vbTab & radi & terminaison(i) & vbCrLf
            Else
                chaine = chaine & pronom(i) & vbTab & radi & terminaison(i) & vbCrLf
            End If
        Next

        Conjugaison.Text = chaine
        ' mise en rouge de la terminaison

        Dim deb2 As Integer = 1
        Dim longueur As Integer = 6
        While (deb2 <> 0)
            deb2 = InStr(deb2 + 1, Conjugaison.Text, vbLf)

            If deb2 = 0 Then Exit While

            ' The window is six characters wide and ends just before each line feed, covering the
            ' six-character padded ending.
            Conjugaison.Select(deb2 - 7, longueur)
            Conjugaison.SelectionColor = Color.Red
        End While

    End Sub

    Private Sub futur_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles futur.Click
        Dim i As Integer
        Dim chaine As String
        Dim terminaison() As String = {"cerai ", "ceras ", "cera  ", "cerons", "cerez ", "ceront"}

        chaine = ""
        For i = 0 To 5
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And i = 0 Then
                ' Only a radical ending in "e" takes the accented stem in the future. For
                ' "rapiécer", radical "rapié" gives radi1 "rapiè", but peser is False, so
                ' radical.Text is used and the result is "rapiécerai".
                If peser Then
                    chaine = chaine & pronom(6) & vbTab & radi1 & terminaison(i) & vbCrLf
                Else
                    ' radical.Text holds the same value as radi, taken straight from the label.
                    chaine = chaine & pronom(6) & vbTab & radical.Text & terminaison(i) & vbCrLf
                End If
            Else
                If peser Then
                    chaine = chaine & pronom(i) & vbTab & radi1 & terminaison(i) & vbCrLf
                Else
                    chaine = chaine & pronom(i) & vbTab & radical.Text & terminaison(i) & vbCrLf
                End If
            End If
        Next

        Conjugaison.Text = chaine
        ' mise en rouge de la terminaison

        Dim deb2 As Integer = 1
        Dim longueur As Integer = 6
        While (deb2 <> 0)
            deb2 = InStr(deb2 + 1, Conjugaison.Text, vbLf)

            If deb2 = 0 Then Exit While

            Conjugaison.Select(deb2 - 7, longueur)
            Conjugaison.SelectionColor = Color.Red
        End While

    End Sub

    Private Sub imperatif_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imperatif.Click
        Dim i As Integer
        Dim chaine As String
        ' The three imperative persons are tu, nous and vous. They are written without pronouns,
        ' so each line is only the stem plus the ending.
        Dim terminaison() As String = {"ce  ", "çons", "cez "}

        chaine = ""
        For i = 0 To 2
            If i = 0 Then
                ' The first imperative form, like the present singular, uses the accented stem.
                chaine = chaine & radi1 & terminaison(i) & vbCrLf
            Else
                chaine = chaine & radi & terminaison(i) & vbCrLf
            End If

        Next

        Conjugaison.Text = chaine
        ' mise en rouge de la terminaison
        Dim deb2 As Integer = 1
        Dim longueur As Integer = 4
        While (deb2 <> 0)
            deb2 = InStr(deb2 + 1, Conjugaison.Text, vbLf)

            If deb2 = 0 Then Exit While

            ' This uses the same red-marking scheme as the present tense: a four-character window
            ' just before each line feed.
            Conjugaison.Select(deb2 - 5, longueur)
            Conjugaison.SelectionColor = Color.Red
        End While

    End Sub

    Private Sub PasseSimple_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseSimple.Click
        Dim i As Integer
        Dim chaine As String
        ' The passé simple endings are padded to six characters. Every person uses the plain
        ' radical.
        Dim terminaison() As String = {"çai   ", "ças   ", "ça    ", "çâmes ", "çâtes ", "cèrent"}

        chaine = ""
        For i = 0 To 5
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And i = 0 Then
                chaine = chaine & pronom(6) & vbTab & radi & terminaison(i) & vbCrLf
            Else
                chaine = chaine & pronom(i) & vbTab & radi & terminaison(i) & vbCrLf
            End If
        Next

        Conjugaison.Text = chaine
        ' mise en rouge de la terminaison

        Dim deb2 As Integer = 1
        Dim longueur As Integer = 6
        While (deb2 <> 0)
            deb2 = InStr(deb2 + 1, Conjugaison.Text, vbLf)

            If deb2 = 0 Then Exit While

            Conjugaison.Select(deb2 - 7, longueur)
            Conjugaison.SelectionColor = Color.Red
        End While

    End Sub

    Private Sub PasseCompose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseCompose.Click
        ' This list holds the être forms. It has eight entries because "il, on" and "elle" get
        ' separate lines, as do "ils" and "elles", so the participle can agree.
        Dim aux As String() = {"suis ", "es ", "est ", "est ", "sommes ", "êtes ", "sont ", "sont "}
        Dim pronomm As String() = {"je " & vbTab & vbTab, "tu " & vbTab & vbTab, "il, on " & vbTab, "elle " & vbTab & vbTab, "nous " & vbTab, "vous " & vbTab, "ils " & vbTab & vbTab, "elles " & vbTab}
        ' This list holds the avoir forms for the six persons. They all begin with a vowel, so the
        ' matching pronoun list always starts with "j'".
        Dim auxi As String() = {"ai ", "as ", "a ", "avons ", "avez ", "ont "}
        Dim pronom1 As String() = {"j' " & vbTab & vbTab, "tu " & vbTab & vbTab, "il, elle, on ", "nous " & vbTab, "vous " & vbTab, "ils, elles " & vbTab}
        Dim chaine As String
        chaine = ""
        ' Any verb not flagged with "*" is conjugated with avoir, and the participle does not
        ' change.
        If derniereL <> "*" Then
            For i As Integer = 0 To 5
                chaine = chaine & pronom1(i) & vbTab & auxi(i) & participe.Text & vbCrLf
            Next
        Else
            For i As Integer = 0 To 2
                chaine = chaine & pronomm(i) & vbTab & aux(i) & participe.Text & vbCrLf
            Next
            ' With être, the participle agrees with the subject: "e" for elle, "s" for nous, vous
            ' and ils, and "es" for elles.
            chaine = chaine & pronomm(3) & vbTab & aux(3) & participe.Text & "e" & vbCrLf
            For i As Integer = 4 To 6
                chaine = chaine & pronomm(i) & vbTab & aux(i) & participe.Text & "s" & vbCrLf
            Next
            chaine = chaine & pronomm(7) & vbTab & aux(7) & participe.Text & "es" & vbCrLf
        End If
        Conjugaison.Text = chaine


        ' mise en bleu du verbe auxilliaire

        Dim deb2 As Integer = 1
        Dim longueur As Integer
        If derniereL <> "*" Then
            For i As Integer = 0 To 5

                ' Each auxiliary is searched for after the previous match, so repeated forms such
                ' as the two "est" lines land on successive lines. The trailing space in each
                ' auxiliary keeps "es " from matching the start of "est ".
                deb2 = InStr(deb2 + 1, Conjugaison.Text, auxi(i))
                longueur = (auxi(i).Length)
                ' InStr returns a 1-based position, and Select expects a 0-based start, hence the
                ' minus one.
                Conjugaison.Select(deb2 - 1, longueur)
                Conjugaison.SelectionColor = Color.Blue
            Next
        Else
            For i As Integer = 0 To 7
                deb2 = InStr(deb2 + 1, Conjugaison.Text, aux(i))
                longueur = (aux(i).Length)
                Conjugaison.Select(deb2 - 1, longueur)
                Conjugaison.SelectionColor = Color.Blue
            Next
        End If

    End Sub

    Private Sub PlusParfait_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PlusParfait.Click
        Dim aux As String() = {"étais ", "étais ", "était ", "était ", "étions ", "étiez ", "étaient ", "étaient "}
        ' Unlike the passé composé, the first entry here is "j'", because the être form "étais"
        ' starts with a vowel.
        Dim pronomm As String() = {"j' " & vbTab & vbTab, "tu " & vbTab & vbTab, "il, on " & vbTab, "elle " & vbTab & vbTab, "nous " & vbTab, "vous " & vbTab, "ils " & vbTab & vbTab, "elles " & vbTab}
        Dim auxi As String() = {"avais ", "avais ", "avait ", "avions ", "aviez ", "avaient "}
        Dim pronom1 As String() = {"j' " & vbTab & vbTab, "tu " & vbTab & vbTab, "il, elle, on ", "nous " & vbTab, "vous " & vbTab, "ils, elles " & vbTab}
        Dim chaine As String
        chaine = ""
        ' This is the same avoir/être split as in the passé composé, with the imperfect forms of
        ' each auxiliary.
        If derniereL <> "*" Then
            For i As Integer = 0 To 5
                chaine = chaine & pronom1(i) & vbTab & auxi(i) & participe.Text & vbCrLf
            Next
        Else
            For i As Integer = 0 To 2
                chaine = chaine & pronomm(i) & vbTab & aux(i) & participe.Text & vbCrLf
            Next
            chaine = chaine & pronomm(3) & vbTab & aux(3) & participe.Text & "e" & vbCrLf
            For i As Integer = 4 To 6
                chaine = chaine & pronomm(i) & vbTab & aux(i) & participe.Text & "s" & vbCrLf
            Next
            chaine = chaine & pronomm(7) & vbTab & aux(7) & participe.Text & "es" & vbCrLf
        End If
        Conjugaison.Text = chaine


        ' mise en bleu des verbes auxilliaires

        Dim deb2 As Integer = 1
        Dim longueur As Integer
        If derniereL <> "*" Then
            For i As Integer = 0 To 5

                ' The search moves forward from the previous match, so the blue highlights follow
                ' the lines in order.
                deb2 = InStr(deb2 + 1, Conjugaison.Text, auxi(i))
                longueur = (auxi(i).Length)
                Conjugaison.Select(deb2 - 1, longueur)
                Conjugaison.SelectionColor = Color.Blue
            Next
        Else
            For i As Integer = 0 To 7
                deb2 = InStr(deb2 + 1, Conjugaison.Text, aux(i))
                longueur = (aux(i).Length)
                Conjugaison.Select(deb2 - 1, longueur)
                Conjugaison.SelectionColor = Color.Blue
            Next
        End If
    End Sub

    Private Sub PasseAnterieur_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseAnterieur.Click
        ' The past-historic forms of être are used. "je" stays unelided because "fus" starts with
        ' a consonant.
        Dim aux As String() = {"fus  ", "fus  ", "fut  ", "fut  ", "fûmes ", "fûtes ", "furent ", "furent "}
        Dim pronomm As String() = {"je " & vbTab & vbTab, "tu " & vbTab & vbTab, "il, on " & vbTab, "elle " & vbTab & vbTab, "nous " & vbTab, "vous " & vbTab, "ils " & vbTab & vbTab, "elles " & vbTab}
        ' Each past-historic form of avoir starts with a vowel, so the avoir pronouns start with
        ' "j'".
        Dim auxi As String() = {"eus ", "eus ", "eut ", "eûmes ", "eûtes ", "eurent "}
        Dim pronom1 As String() = {"j' " & vbTab & vbTab, "tu " & vbTab & vbTab, "il, elle, on ", "nous " & vbTab, "vous " & vbTab, "ils, elles " & vbTab}
        Dim chaine As String
        chaine = ""
        If derniereL <> "*" Then
            For i As Integer = 0 To 5
                chaine = chaine & pronom1(i) & vbTab & auxi(i) & participe.Text & vbCrLf
            Next
        Else
            For i As Integer = 0 To 2
                chaine = chaine & pronomm(i) & vbTab & aux(i) & participe.Text & vbCrLf
            Next
            chaine = chaine & pronomm(3) & vbTab & aux(3) & participe.Text & "e" & vbCrLf
            For i As Integer = 4 To 6
                chaine = chaine & pronomm(i) & vbTab & aux(i) & participe.Text & "s" & vbCrLf
            Next
            chaine = chaine & pronomm(7) & vbTab & aux(7) & participe.Text & "es" & vbCrLf
        End If

        Conjugaison.Text = chaine
        ' mise en bleu des verbes auxilliaires

        Dim deb2 As Integer = 1
        Dim longueur As Integer
        If derniereL <> "*" Then
            For i As Integer = 0 To 5

                ' Same forward search as above: each auxiliary is coloured blue in the order the
                ' lines were written.
                deb2 = InStr(deb2 + 1, Conjugaison.Text, auxi(i))
                longueur = (auxi(i).Length)
                Conjugaison.Select(deb2 - 1, longueur)
                Conjugaison.SelectionColor = Color.Blue
            Next
        Else
            For i As Integer = 0 To 7
                deb2 = InStr(deb2 + 1, Conjugaison.Text, aux(i))
                longueur = (aux(i).Length)
                Conjugaison.Select(deb2 - 1, longueur)
                Conjugaison.SelectionColor = Color.Blue
            Next
        End If
    End Sub

    Private Sub FuturAnterieur_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FuturAnterieur.Click
        ' The future forms of être are used, with the same eight-line agreement layout as the
        ' other compound tenses.
        Dim aux As String() = {"serai ", "seras ", "sera ", "sera ", "serons ", "serez ", "seront ", "seront "}
        Dim pronomm As String() = {"je " & vbTab & vbTab, "tu " & vbTab & vbTab, "il, on " & vbTab, "elle " & vbTab & vbTab, "nous " & vbTab, "vous " & vbTab, "ils " & vbTab & vbTab, "elles " & vbTab}
        Dim auxi As String() = {"aurai ", "auras ", "aura ", "aurons ", "aurez ", "auront "}
        Dim pronom1 As String() = {"j' " & vbTab & vbTab, "tu " & vbTab & vbTab, "il, elle, on ", "nous " & vbTab, "vous " & vbTab, "ils, elles " & vbTab}
        Dim chaine As String
        chaine = ""
        If derniereL <> "*" Then
            For i As Integer = 0 To 5
                chaine = chaine & pronom1(i) & vbTab & auxi(i) & participe.Text & vbCrLf
            Next
        Else
            For i As Integer = 0 To 2
                chaine = chaine & pronomm(i) & vbTab & aux(i) & participe.Text & vbCrLf
            Next
            chaine = chaine & pronomm(3) & vbTab & aux(3) & participe.Text & "e" & vbCrLf
            For i As Integer = 4 To 6
                chaine = chaine & pronomm(i) & vbTab & aux(i) & participe.Text & "s" & vbCrLf
            Next
            chaine = chaine & pronomm(7) & vbTab & aux(7) & participe.Text & "es" & vbCrLf

        End If

        Conjugaison.Text = chaine
        ' mise en bleu des verbes auxilliaires

        Dim deb2 As Integer = 1
        Dim longueur As Integer
        If derniereL <> "*" Then
            For i As Integer = 0 To 5

                ' Each future form of avoir is found after the previous one and coloured blue.
                deb2 = InStr(deb2 + 1, Conjugaison.Text, auxi(i))
                longueur = (auxi(i).Length)
                Conjugaison.Select(deb2 - 1, longueur)
                Conjugaison.SelectionColor = Color.Blue
            Next
        Else
            For i As Integer = 0 To 7
                deb2 = InStr(deb2 + 1, Conjugaison.Text, aux(i))
                longueur = (aux(i).Length)
                Conjugaison.Select(deb2 - 1, longueur)
                Conjugaison.SelectionColor = Color.Blue
            Next
        End If
    End Sub

    Private Sub Verbes_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Verbes.SelectedIndexChanged
        Dim infinitif As String
        Dim mot_voulu As String
        Dim retour As Integer
        infinitif = Verbes.SelectedItem.ToString
        ' List entries may carry surrounding spaces, so they are trimmed before the last character
        ' is read as the être flag.
        mot_voulu = infinitif.Trim(" "c)
        ' The trimmed entry is stored in AconjuguerG1 so that the Activated handler can rebuild
        ' the same state later.
        AconjuguerG1 = mot_voulu
        ' The last character is read from the trimmed entry. An empty entry would make this
        ' Substring call fail.
        derniereL = mot_voulu.Substring(Len(mot_voulu) - 1, 1)
        If derniereL = "*" Then
            Me.infinitif.Text = mot_voulu.Substring(0, Len(mot_voulu) - 1)
        Else
            Me.infinitif.Text = mot_voulu
        End If
        ' Removing the last three characters strips "cer". For example, "placer" gives the radical
        ' "pla" and the participle "placé". An infinitive shorter than three characters would
        ' raise an error here.
        radical.Text = (Me.infinitif.Text).Substring(0, Len(Me.infinitif.Text) - 3)
        participe.Text = (radical.Text) & "cé"

        radi = radical.Text
        premiereL = (Me.infinitif.Text).Substring(0, 1)
        peser = False
        retour = radical.Text.LastIndexOf("é")

        ' This is True only when the last "é" is the final character of the radical. "rapié"
        ' qualifies; "célé" from "célécer" would qualify, but "décer" with radical "dé" also does.
        If retour = radical.Text.Length - 1 Then
            radi1 = radical.Text.Substring(0, retour) & "è"
        Else
            radi1 = radical.Text
        End If

        ' This second test runs after the "é" test and can override radi1. A radical ending in
        ' plain "e", as in "dépe", gives "dépè" and also turns on peser for the future.
        retour = radical.Text.LastIndexOf("e")
        If retour = radical.Text.Length - 1 Then
            radi1 = radical.Text.Substring(0, retour) & "è"
            peser = True
        End If
    End Sub

    Private Sub PremierGroupeCer_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Dim infinitif As String
        Dim mot_voulu As String
        Dim retour As Integer
        ' Repeats the selection logic from AconjuguerG1 without trimming, so the fields are
        ' rebuilt each time the form is activated, even when no new item is picked.
        infinitif = AconjuguerG1
        mot_voulu = infinitif
        derniereL = mot_voulu.Substring(Len(mot_voulu) - 1, 1)
        If derniereL = "*" Then
            ' Len(AconjuguerG1) equals the length of mot_voulu here, so the "*" is dropped just as
            ' in the selection handler.
            Me.infinitif.Text = mot_voulu.Substring(0, Len(AconjuguerG1) - 1)
        Else
            Me.infinitif.Text = mot_voulu
        End If
        radical.Text = (Me.infinitif.Text).Substring(0, Len(Me.infinitif.Text) - 3)
        participe.Text = (radical.Text) & "cé"

        radi = radical.Text
        premiereL = (Me.infinitif.Text).Substring(0, 1)
        peser = False
        retour = radical.Text.LastIndexOf("é")

        If retour = radical.Text.Length - 1 Then
            radi1 = radical.Text.Substring(0, retour) & "è"
        Else
            radi1 = radical.Text
        End If

        ' As in the selection handler, an "e"-final radical overrides radi1 and sets peser.
        retour = radical.Text.LastIndexOf("e")
        If retour = radical.Text.Length - 1 Then
            radi1 = radical.Text.Substring(0, retour) & "è"
            peser = True
        End If
    End Sub

    Private Sub BtnSubjonctif_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSubjonctif.Click
        ' Opens the separate subjunctive form through its default instance. That form is not given
        ' any verb state here.
        PremierGroupeCerS.Show()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Closes the subjunctive form along with this one, so it does not stay open after this
        ' form is closed.
        PremierGroupeCerS.Close()
        Me.Close()

    End Sub
End Class
