''' <summary>
''' Builds and shows, in the Conjugaison rich text box, the six-person conjugation of a chosen -eter
''' verb in the subjunctive and conditional tenses, with the endings or auxiliaries coloured.
''' Choosing a verb, or reactivating the form, derives three values from the infinitive: the stem
''' (the infinitive minus its last four letters), the past participle (the stem plus "eté") and the
''' first letter. These are stored in the radical and participe boxes and in premiereL. Each tense
''' button reads only those values and joins one line per person from a pronoun, tabs and either the
''' stem plus a padded ending or an auxiliary plus the participle. It then colours the simple-tense
''' endings red and the auxiliaries blue.
''' </summary>
Public Class PremierGroupeETerExceptionsS

    ''' <summary>
    ''' First character of the infinitive, set by the selection and Activated handlers; the
    ''' simple-tense handlers compare it with lowercase a, e, i, o, u and "é" to choose the elided
    ''' first-person pronoun, so a capital or any other first letter keeps the full "je".
    ''' </summary>
    Private premiereL As String

    Private Sub present_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles present.Click

        'déclaration des constantes
        Const TERMINAISON As Integer = 6
        ' Index 6 is the elided pronoun. It replaces index 0 when the verb starts with a vowel.
        Const PRONOM As Integer = 7

        'Déclaration des variables
        Dim cpt As Integer
        Dim ligne As String
        Dim Fin As String()
        Dim Pron As String()

        ' Every ending is padded with spaces to exactly six characters; the colouring loop below
        ' selects a fixed six characters before each line feed, so a new or edited ending must
        ' keep that width.
        Fin = New String(TERMINAISON - 1) {}
        Fin(0) = "ète   " 'je
        Fin(1) = "ètes  " 'tu
        Fin(2) = "ète   " 'il/elle/on
        Fin(3) = "etions" 'nous
        Fin(4) = "etiez " 'vous
        Fin(5) = "ètent " 'ils/elles

        ' The tab count shrinks as the pronoun grows, so the conjugated forms start in the same
        ' column on every line.
        Pron = New String(PRONOM - 1) {}
        Pron(0) = "que je " + ControlChars.Tab + ControlChars.Tab
        Pron(1) = "que tu " + ControlChars.Tab + ControlChars.Tab
        Pron(2) = "qu'il, elle, on "
        Pron(3) = "que nous " + ControlChars.Tab
        Pron(4) = "que vous " + ControlChars.Tab
        Pron(5) = "qu'ils, elles " + ControlChars.Tab
        Pron(6) = "que j' " + ControlChars.Tab + ControlChars.Tab

        ligne = ""
        cpt = 0
        Do
            'si le verbe commence par une voyelle
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And cpt = 0 Then
                ' Only the first person (cpt 0) can be swapped for the elided pronoun; the other
                ' persons never elide, e.g. "acheter" gives "que j'" then "achète" on the first
                ' line.
                ligne = ligne + Pron(6) + ControlChars.Tab + radical.Text + Fin(cpt) + ControlChars.CrLf
            Else
                ligne = ligne + Pron(cpt) + ControlChars.Tab + radical.Text + Fin(cpt) + ControlChars.CrLf
            End If
            cpt = cpt + 1
        Loop While cpt <= 5

        ' Assigning Text replaces the previous tense and its colours, so the colouring has to run
        ' after this line.
        Conjugaison.Text = ligne

        'mettre les terminaisons en couleur
        Dim DebTer As Integer = 1
        Dim LongueurTer As Integer
        Do
            ' Each search starts just past the previous line feed, so each line is visited once,
            ' and InStr returns 0 after the last one, which ends the loop.
            DebTer = InStr(DebTer + 1, Conjugaison.Text, ControlChars.Lf)
            If DebTer = 0 Then Exit Do
            LongueurTer = 6
            ' The RichTextBox keeps each line break as a single line feed, so the padded ending
            ' occupies the six characters just before it. For "acheter", line one has 9 pronoun
            ' characters, 1 tab and "ach", so the ending starts at 0-based 13 and the line feed is
            ' at 1-based 20: Select(20 - 7, 6) covers exactly "ète   ".
            Conjugaison.Select((DebTer - 7), LongueurTer)
            Conjugaison.SelectionColor = Color.Red
        Loop
    End Sub

    Private Sub imparfait_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imparfait.Click

        'déclaration des constantes
        Const TERMINAISON As Integer = 6
        Const PRONOM As Integer = 7

        'Déclaration des variables
        Dim cpt As Integer
        Dim ligne As String
        Dim Fin As String()
        Dim Pron As String()

        ' These endings are padded to nine characters ("etassions" fills all nine); the colour
        ' loop below depends on that width.
        Fin = New String(TERMINAISON - 1) {}
        Fin(0) = "etasse   "  'je
        Fin(1) = "etasses  "  '    tu
        Fin(2) = "etât     "  'il/elle/on
        Fin(3) = "etassions"  'nous
        Fin(4) = "etassiez "  'vous
        Fin(5) = "etassent "  'ils/elles

        Pron = New String(PRONOM - 1) {}
        Pron(0) = "que je " + ControlChars.Tab + ControlChars.Tab
        Pron(1) = "que tu " + ControlChars.Tab + ControlChars.Tab
        Pron(2) = "qu'il, elle, on "
        Pron(3) = "que nous " + ControlChars.Tab
        Pron(4) = "que vous " + ControlChars.Tab
        Pron(5) = "qu'ils, elles " + ControlChars.Tab
        Pron(6) = "que j' " + ControlChars.Tab + ControlChars.Tab

        ligne = ""
        cpt = 0
        Do
            'si le verbe commence par une voyelle
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And cpt = 0 Then
                ligne = ligne + Pron(6) + ControlChars.Tab + radical.Text + Fin(cpt) + ControlChars.CrLf
            Else
                ligne = ligne + Pron(cpt) + ControlChars.Tab + radical.Text + Fin(cpt) + ControlChars.CrLf
            End If

            cpt = cpt + 1
        Loop While cpt <= 5

        Conjugaison.Text = ligne

        'mettre les terminaisons en couleur
        Dim DebTer As Integer = 1
        Dim LongueurTer As Integer
        Do
            DebTer = InStr(DebTer + 1, Conjugaison.Text, ControlChars.Lf)
            If DebTer = 0 Then Exit Do
            LongueurTer = 9
            ' Offset 10 is the nine-character ending plus the trailing line feed, the same scheme
            ' as the present tense with the wider padding.
            Conjugaison.Select((DebTer - 10), LongueurTer)
            Conjugaison.SelectionColor = Color.Red
        Loop
    End Sub

    Private Sub Passe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Passe.Click

        'déclaration des constantes
        Const AUX As Integer = 6
        Const PRONOM As Integer = 6

        'Déclaration des variables
        Dim indice As Integer
        Dim ligne As String
        Dim Auxiliaire As String()
        Dim Pron As String()

        Auxiliaire = New String(AUX - 1) {}
        Auxiliaire(0) = "aie "   'j
        Auxiliaire(1) = "aies "  '    tu
        Auxiliaire(2) = "ait "   'il/elle/on
        Auxiliaire(3) = "ayons " 'nous
        Auxiliaire(4) = "ayez "  'vous
        Auxiliaire(5) = "aient " 'ils/elles


        Pron = New String(PRONOM - 1) {}
        ' The first person is always the elided "que j'" because every auxiliary here begins with
        ' a vowel, so premiereL is not consulted and only six pronouns are needed.
        Pron(0) = "que j' " + ControlChars.Tab + ControlChars.Tab
        Pron(1) = "que tu " + ControlChars.Tab + ControlChars.Tab
        Pron(2) = "qu'il, elle, on "
        Pron(3) = "que nous " + ControlChars.Tab
        Pron(4) = "que vous " + ControlChars.Tab
        Pron(5) = "qu'ils, elles " + ControlChars.Tab

        ligne = ""
        For indice = 0 To 5
            ligne = ligne + Pron(indice) + ControlChars.Tab + Auxiliaire(indice) + participe.Text + ControlChars.CrLf
        Next

        Conjugaison.Text = ligne

        'mettre les terminaisons en couleur
        Dim DebTer As Integer = 1
        Dim Terminaisoncpt As Integer = 0
        Dim LongueurTer As Integer
        Dim Terminaison As String

        'Comme pour la ligne Auxiliaire(Terminaisoncpt) ne figure qu'une seule fois dans le corrigé on fait autant de recherches que de lignes
        While Terminaisoncpt < 6
            ' The search for the n-th auxiliary starts after the match found for line n-1, so each
            ' auxiliary is found on its own line in order. InStr's 1-based result minus one gives
            ' Select's 0-based start. The trailing space of each auxiliary is coloured with it.
            DebTer = InStr(DebTer + 1, Conjugaison.Text, Auxiliaire(Terminaisoncpt))
            Terminaison = Auxiliaire(Terminaisoncpt)
            LongueurTer = Terminaison.Length
            Conjugaison.Select((DebTer - 1), LongueurTer)
            Conjugaison.SelectionColor = Color.Blue

            Terminaisoncpt = Terminaisoncpt + 1
        End While
    End Sub

    Private Sub PlusParfait_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PlusParfait.Click

        'déclaration des constantes
        Const AUX As Integer = 6
        Const PRONOM As Integer = 6

        'Déclaration des variables
        Dim indice As Integer
        Dim ligne As String
        Dim Auxiliaire As String()
        Dim Pron As String()

        Auxiliaire = New String(AUX - 1) {}
        ' The auxiliaries are the same as in PasseC2, and the pronouns here carry "que"; the
        ' building and colouring steps follow the same pattern as Passe_Click.
        Auxiliaire(0) = "eusse "   'je
        Auxiliaire(1) = "eusses "  '    tu
        Auxiliaire(2) = "eût "   'il/elle/on
        Auxiliaire(3) = "eussions " 'nous
        Auxiliaire(4) = "eussiez "  'vous
        Auxiliaire(5) = "eussent " 'ils/elles

        Pron = New String(PRONOM - 1) {}
        Pron(0) = "que j' " + ControlChars.Tab + ControlChars.Tab
        Pron(1) = "que tu " + ControlChars.Tab + ControlChars.Tab
        Pron(2) = "qu'il, elle, on "
        Pron(3) = "que nous " + ControlChars.Tab
        Pron(4) = "que vous " + ControlChars.Tab
        Pron(5) = "qu'ils, elles " + ControlChars.Tab


        ligne = ""
        For indice = 0 To 5
            ligne = ligne + Pron(indice) + ControlChars.Tab + Auxiliaire(indice) + participe.Text + ControlChars.CrLf
        Next

        Conjugaison.Text = ligne

        'mettre les terminaisons en couleur
        Dim DebTer As Integer = 1
        Dim Terminaisoncpt As Integer = 0
        Dim LongueurTer As Integer
        Dim Terminaison As String

        'Comme pour la ligne Auxiliaire(Terminaisoncpt) ne figure qu'une seule fois dans le corrigé on fait autant de recherches que de lignes
        While Terminaisoncpt < 6
            DebTer = InStr(DebTer + 1, Conjugaison.Text, Auxiliaire(Terminaisoncpt))
            Terminaison = Auxiliaire(Terminaisoncpt)
            LongueurTer = Terminaison.Length
            Conjugaison.Select((DebTer - 1), LongueurTer)
            Conjugaison.SelectionColor = Color.Blue

            Terminaisoncpt = Terminaisoncpt + 1
        End While

    End Sub

    Private Sub presentC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles presentC.Click

        'déclaration des constantes
        Const TERMINAISON As Integer = 6
        Const PRONOM As Integer = 7

        'Déclaration des variables
        Dim cpt As Integer
        Dim ligne As String
        Dim Fin As String()
        Dim Pron As String()

        Fin = New String(TERMINAISON - 1) {}
        ' The conditional endings are padded to nine characters, which "èteraient" fills exactly,
        ' so the colour loop uses the same nine-plus-line-feed offset as the imperfect
        ' subjunctive.
        Fin(0) = "èterais  "   'je
        Fin(1) = "èterais  "   'tu
        Fin(2) = "èterait  "   'il/elle/on
        Fin(3) = "èterions " 'nous
        Fin(4) = "èteriez  "  'vous
        Fin(5) = "èteraient"  'ils/elles

        Pron = New String(PRONOM - 1) {}
        ' The conditional pronouns drop "que" but keep the same tab layout, and index 6 is again
        ' the elided form used for a verb that starts with a vowel.
        Pron(0) = "je " + ControlChars.Tab + ControlChars.Tab
        Pron(1) = "tu " + ControlChars.Tab + ControlChars.Tab
        Pron(2) = "il, elle, on "
        Pron(3) = "nous " + ControlChars.Tab
        Pron(4) = "vous " + ControlChars.Tab
        Pron(5) = "ils, elles " + ControlChars.Tab
        Pron(6) = "j' " + ControlChars.Tab + ControlChars.Tab

        ligne = ""
        cpt = 0
        Do
            'si le verbe commence par une voyelle
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And cpt = 0 Then
                ligne = ligne + Pron(6) + ControlChars.Tab + radical.Text + Fin(cpt) + ControlChars.CrLf
            Else
                ligne = ligne + Pron(cpt) + ControlChars.Tab + radical.Text + Fin(cpt) + ControlChars.CrLf
            End If
            cpt = cpt + 1
        Loop While cpt <= 5

        Conjugaison.Text = ligne


        'mettre les terminaisons en couleur
        Dim DebTer As Integer = 1
        Dim LongueurTer As Integer
        Do
            DebTer = InStr(DebTer + 1, Conjugaison.Text, ControlChars.Lf)
            If DebTer = 0 Then Exit Do
            LongueurTer = 9
            ' The nine-character ending sits directly before the line feed, so starting ten
            ' positions back selects exactly the ending.
            Conjugaison.Select((DebTer - 10), LongueurTer)
            Conjugaison.SelectionColor = Color.Red
        Loop
    End Sub

    Private Sub PasseC1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseC1.Click

        'déclaration des constantes
        Const AUX As Integer = 6
        Const PRONOM As Integer = 6

        'Déclaration des variables
        Dim indice As Integer
        Dim ligne As String
        Dim Auxiliaire As String()
        Dim Pron As String()

        Auxiliaire = New String(AUX - 1) {}
        ' "aurais " serves both je and tu, so the same search string occurs on two lines.
        Auxiliaire(0) = "aurais "   'je
        Auxiliaire(1) = "aurais "  '    tu
        Auxiliaire(2) = "aurait "   'il/elle/on
        Auxiliaire(3) = "aurions " 'nous
        Auxiliaire(4) = "auriez "  'vous
        Auxiliaire(5) = "auraient " 'ils/elles


        Pron = New String(PRONOM - 1) {}
        ' The elided "j'" is fixed because every auxiliary in this tense starts with a vowel.
        Pron(0) = "j' " + ControlChars.Tab + ControlChars.Tab
        Pron(1) = "tu " + ControlChars.Tab + ControlChars.Tab
        Pron(2) = "il, elle, on "
        Pron(3) = "nous " + ControlChars.Tab
        Pron(4) = "vous " + ControlChars.Tab
        Pron(5) = "ils, elles " + ControlChars.Tab


        ligne = ""
        For indice = 0 To 5
            ligne = ligne + Pron(indice) + ControlChars.Tab + Auxiliaire(indice) + participe.Text + ControlChars.CrLf
        Next

        Conjugaison.Text = ligne

        'mettre les terminaisons en couleur
        Dim DebTer As Integer = 1
        Dim Terminaisoncpt As Integer = 0
        Dim LongueurTer As Integer
        Dim Terminaison As String

        'Comme pour la ligne Auxiliaire(Terminaisoncpt) ne figure qu'une seule fois dans le corrigé on fait autant de recherches que de lignes
        While Terminaisoncpt < 6
            ' Because the start position advances past the previous match, the tu search skips the
            ' je line's "aurais " and colours the second occurrence instead of recolouring the
            ' first.
            DebTer = InStr(DebTer + 1, Conjugaison.Text, Auxiliaire(Terminaisoncpt))
            Terminaison = Auxiliaire(Terminaisoncpt)
            LongueurTer = Terminaison.Length
            Conjugaison.Select((DebTer - 1), LongueurTer)
            Conjugaison.SelectionColor = Color.Blue

            Terminaisoncpt = Terminaisoncpt + 1
        End While
    End Sub

    Private Sub PasseC2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseC2.Click

        'déclaration des constantes
        Const AUX As Integer = 6
        Const PRONOM As Integer = 6

        'Déclaration des variables
        Dim indice As Integer
        Dim ligne As String
        Dim Auxiliaire As String()
        Dim Pron As String()

        Auxiliaire = New String(AUX - 1) {}
        ' The auxiliaries are the same as in PlusParfait but without "que", since this line-up is
        ' a conditional form built from the same auxiliary words.
        Auxiliaire(0) = "eusse "   'je
        Auxiliaire(1) = "eusses "  '    tu
        Auxiliaire(2) = "eût "   'il/elle/on
        Auxiliaire(3) = "eussions " 'nous
        Auxiliaire(4) = "eussiez "  'vous
        Auxiliaire(5) = "eussent " 'ils/elles

        Pron = New String(PRONOM - 1) {}
        Pron(0) = "j' " + ControlChars.Tab + ControlChars.Tab
        Pron(1) = "tu " + ControlChars.Tab + ControlChars.Tab
        Pron(2) = "il, elle, on "
        Pron(3) = "nous " + ControlChars.Tab
        Pron(4) = "vous " + ControlChars.Tab
        Pron(5) = "ils, elles " + ControlChars.Tab


        ligne = ""
        For indice = 0 To 5
            ligne = ligne + Pron(indice) + ControlChars.Tab + Auxiliaire(indice) + participe.Text + ControlChars.CrLf
        Next

        Conjugaison.Text = ligne

        'mettre les terminaisons en couleur
        Dim DebTer As Integer = 1
        Dim Terminaisoncpt As Integer = 0
        Dim LongueurTer As Integer
        Dim Terminaison As String

        'Comme pour la ligne Auxiliaire(Terminaisoncpt) ne figure qu'une seule fois dans le corrigé on fait autant de recherches que de lignes
        While Terminaisoncpt < 6
            DebTer = InStr(DebTer + 1, Conjugaison.Text, Auxiliaire(Terminaisoncpt))
            Terminaison = Auxiliaire(Terminaisoncpt)
            LongueurTer = Terminaison.Length
            Conjugaison.Select((DebTer - 1), LongueurTer)
            Conjugaison.SelectionColor = Color.Blue

            Terminaisoncpt = Terminaisoncpt + 1
        End While
    End Sub

    Private Sub Verbes_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Verbes.SelectedIndexChanged
        'enlever les espaces avant ou après le verbe
        infinitif.Text = Verbes.SelectedItem.ToString().Trim(" "c)
        ' AconjuguerG1 holds the infinitive so the Activated handler can restore it when the user
        ' returns to this form.
        AconjuguerG1 = infinitif.Text

        ' The last four letters, expected to be "eter", are removed: "acheter" gives the stem
        ' "ach" and the participle "acheté". An item shorter than four characters makes Substring
        ' throw.
        radical.Text = infinitif.Text.Substring(0, Len(infinitif.Text) - 4)
        participe.Text = radical.Text() + "eté"
        premiereL = infinitif.Text.Substring(0, 1)
    End Sub

    Private Sub PremierGroupeETerExceptionsS_Activated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Activated
        'si ctrl+tab sur l'interface elle met à jour l'infinitif dans le cas où il aurait été changé
        'avant que cette interface ne soit ouverte
        infinitif.Text = AconjuguerG1
        ' These lines recompute the same three values as the selection handler from AconjuguerG1,
        ' so the tense buttons, which read only radical.Text, participe.Text and premiereL, use
        ' the infinitive currently held there.
        radical.Text = infinitif.Text.Substring(0, Len(infinitif.Text) - 4)
        participe.Text = radical.Text() + "eté"
        premiereL = infinitif.Text.Substring(0, 1)
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' This closes the PremierGroupeETerExceptions form together with this one, so both leave
        ' the screen in a single click.
        PremierGroupeETerExceptions.Close()
        Me.Close()
    End Sub
End Class
