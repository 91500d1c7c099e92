''' <summary>
''' Builds the French subjunctive and conditional tables, simple and compound, for one verb and
''' shows them in the rich-text box Conjugaison. Each tense button handler assembles the lines from
''' pronoun and ending arrays, writes the text, then colours the endings red or the auxiliaries blue
''' by searching the text it just wrote. The handlers read state that Verbes_SelectedIndexChanged
''' and the Activated handler set up: the radical, participe and infinitif boxes and the fields
''' premiereL and derniereL. Both derive that state from the same string, which is also kept in
''' Aconjuguer, so Activated can rebuild it whenever the form comes back to the front. A trailing
''' "*" on a verb name selects être instead of avoir in the compound tenses.
''' </summary>
Public Class TroisiemeSentirS

    ''' <summary>
    ''' First character of the infinitive. The simple-tense handlers compare it with lowercase a, e,
    ''' i, o, u and é to choose the elided first-person pronoun. Any other first letter, including
    ''' uppercase or other accented vowels, keeps the full "je".
    ''' </summary>
    Dim premiereL As String
    ''' <summary>
    ''' Last character of the selected verb string. "*" makes the compound tenses use être with
    ''' agreement of the participle; any other value makes them use avoir with six invariant lines.
    ''' </summary>
    Dim derniereL As String

#Region "Temps simples du subjonctif - Radical + finale"

    ''' <summary>
    ''' Present subjunctive: six lines of pronoun, tab, radical.Text and ending. The endings are
    ''' then coloured red by locating each line break and counting back a fixed width.
    ''' </summary>
    Private Sub present_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles present.Click

        Dim z As Integer

        ' Every ending is padded with spaces to exactly five characters. The colouring step
        ' selects a fixed five characters before each line break, so an unpadded ending would
        ' shift the selection into the radical.
        Dim Plurielle(5) As String
        Dim Singuliere(6) As String

        Plurielle(0) = "te   "
        Plurielle(1) = "tes  "
        Plurielle(2) = "te   "
        Plurielle(3) = "tions"
        Plurielle(4) = "tiez "
        Plurielle(5) = "tent "

        Singuliere(0) = "que je " + ControlChars.Tab + ControlChars.Tab
        Singuliere(1) = "que tu " + ControlChars.Tab + ControlChars.Tab
        Singuliere(2) = "qu'il, elle, on "
        Singuliere(3) = "que nous " + ControlChars.Tab
        Singuliere(4) = "que vous " + ControlChars.Tab
        Singuliere(5) = "qu'ils, elles " + ControlChars.Tab
        ' Extra seventh entry, the elided form used in place of entry 0 for vowel-initial verbs.
        ' The loop never reaches index 6 itself, because z only runs from 0 to 5.
        Singuliere(6) = "que j' " + ControlChars.Tab + ControlChars.Tab

        Dim Temps As String
        Temps = ""

        z = 0
        Do
            ' Only the first person (z = 0) elides; every other person uses its own pronoun
            ' whatever the first letter is.
            If (premiereL = "a" Or premiereL = "e" Or _
                premiereL = "i" Or premiereL = "o" Or _
                premiereL = "u" Or premiereL = "é") And z = 0 Then
                Temps = Temps _
                & Singuliere(6) _
                & ControlChars.Tab _
                & radical.Text _
                & Plurielle(z) _
                & ControlChars.CrLf
            Else
                Temps = Temps _
                & Singuliere(z) _
                & ControlChars.Tab _
                & radical.Text _
                & Plurielle(z) _
                & ControlChars.CrLf
            End If
            z += 1
        Loop While z <= 5

        ' The colouring below searches Conjugaison.Text itself, so the text has to be in place
        ' first.
        Conjugaison.Text = Temps

        ' Starts at 1 so that the first InStr call searches from position 2. The loop runs while
        ' the value is nonzero; Nothing compared with an Integer is 0.
        Dim EffaceS As Integer = 1

        Do While EffaceS <> Nothing
            ' InStr is 1-based and returns 0 once no further Lf exists, which ends the loop after
            ' the sixth line.
            EffaceS = InStr(EffaceS + 1, Conjugaison.Text, ControlChars.Lf)
            If EffaceS = Nothing Then Exit Do

            ' The offsets assume each line break reads back from the box as a single Lf. For a Lf
            ' at 1-based position p, the ending's last character is at 0-based p-2, so the
            ' five-character ending starts at p-6. Trailing padding spaces are coloured as well.
            Conjugaison.Select(EffaceS - 6, 5)

            Conjugaison.SelectionColor = Color.Red

        Loop

    End Sub

    ''' <summary>
    ''' Imperfect subjunctive. It follows the same scheme as the present, but its endings are padded
    ''' to eight characters, the length of "tissions".
    ''' </summary>
    Private Sub imparfait_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imparfait.Click

        Dim c As Integer
        Dim Pluriel(5) As String
        Dim Singulier(6) As String

        Pluriel(0) = "tisse   "
        Pluriel(1) = "tisses  "
        Pluriel(2) = "tît     "
        Pluriel(3) = "tissions"
        Pluriel(4) = "tissiez "
        Pluriel(5) = "tissent "

        Singulier(0) = "que je " + ControlChars.Tab + ControlChars.Tab
        Singulier(1) = "que tu " + ControlChars.Tab + ControlChars.Tab
        Singulier(2) = "qu'il, elle, on "
        Singulier(3) = "que nous " + ControlChars.Tab
        Singulier(4) = "que vous " + ControlChars.Tab
        Singulier(5) = "qu'ils, elles " + ControlChars.Tab
        Singulier(6) = "que j' " + ControlChars.Tab + ControlChars.Tab

        Dim Temps As String
        Temps = ""
        c = 0
        Do
            If (premiereL = "a" Or premiereL = "e" Or _
               premiereL = "i" Or premiereL = "o" Or _
                premiereL = "u" Or premiereL = "é") And c = 0 Then
                Temps = Temps _
                & Singulier(6) _
                & ControlChars.Tab _
                & radical.Text _
                & Pluriel(c) _
                & ControlChars.CrLf
            Else
                Temps = Temps _
                & Singulier(c) _
                & ControlChars.Tab _
                & radical.Text _
                & Pluriel(c) _
                & ControlChars.CrLf
            End If
            c += 1
        Loop While c <= 5

        Conjugaison.Text = Temps

        Dim EffaceSConj As Integer = 1

        Do While EffaceSConj <> Nothing
            EffaceSConj = InStr(EffaceSConj + 1, Conjugaison.Text, ControlChars.Lf)

            If EffaceSConj = Nothing Then Exit Do

            ' Same arithmetic as the present with width 8: the selection starts at p-9 and takes 8
            ' characters, ending just before the Lf.
            Conjugaison.Select(EffaceSConj - 9, 8)

            Conjugaison.SelectionColor = Color.Red

        Loop

    End Sub

#End Region

#Region "Temps composés du subjonctif - être ou avoir au subj. + PP"

    ''' <summary>
    ''' Past subjunctive: subjunctive auxiliary plus participe.Text. derniereL decides between six
    ''' avoir lines and eight être lines split by gender. The auxiliaries are then coloured blue by
    ''' string search.
    ''' </summary>
    Private Sub Passe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Passe.Click

        'Conjugaison de TOUS les verbes au passé

        Dim Auxiliaires(7) As String
        Dim Singuliere(7) As String
        Dim AvoirP(5) As String
        Dim Plurielle(5) As String
        Dim i As Integer
        Dim Temps As String
        Dim Increment1 As Integer
        Dim Increment2 As Integer
        Dim z As Integer

        ' Eight être forms, one per entry in Singuliere, so that il/on, elle, ils and elles get
        ' separate lines. Masculine and feminine pairs repeat the same form.
        Auxiliaires(0) = "sois "
        Auxiliaires(1) = "sois "
        Auxiliaires(2) = "soit "
        Auxiliaires(3) = "soit "
        Auxiliaires(4) = "soyons "
        Auxiliaires(5) = "soyez "
        Auxiliaires(6) = "soient "
        Auxiliaires(7) = "soient "

        Singuliere(0) = "que je " + ControlChars.Tab + ControlChars.Tab
        Singuliere(1) = "que tu " + ControlChars.Tab + ControlChars.Tab
        Singuliere(2) = "qu'il, on " + ControlChars.Tab + ControlChars.Tab
        Singuliere(3) = "qu'elle " + ControlChars.Tab + ControlChars.Tab
        Singuliere(4) = "que nous " + ControlChars.Tab
        Singuliere(5) = "que vous " + ControlChars.Tab
        Singuliere(6) = "qu'ils " + ControlChars.Tab + ControlChars.Tab
        Singuliere(7) = "qu'elles " + ControlChars.Tab + ControlChars.Tab

        AvoirP(0) = "aie "
        AvoirP(1) = "aies "
        AvoirP(2) = "ait "
        AvoirP(3) = "ayons "
        AvoirP(4) = "ayez "
        AvoirP(5) = "aient "

        ' Pronouns for the avoir branch. Entry 0 is always the elided "que j' " because every
        ' avoir form here begins with a vowel.
        Plurielle(0) = "que j' " + ControlChars.Tab + ControlChars.Tab
        Plurielle(1) = "que tu " + ControlChars.Tab + ControlChars.Tab
        Plurielle(2) = "qu'il, elle, on "
        Plurielle(3) = "que nous " + ControlChars.Tab
        Plurielle(4) = "que vous " + ControlChars.Tab
        Plurielle(5) = "qu'ils, elles " + ControlChars.Tab

        Temps = ""

        ' Any value other than "*", including a verb string with no marker, takes the avoir
        ' branch.
        If derniereL <> "*" Then
            i = 0
            Do
                Temps = Temps _
                    & Plurielle(i) _
                    & ControlChars.Tab _
                    & AvoirP(i) _
                    & participe.Text _
                    & ControlChars.CrLf
                i += 1
            Loop While i <= 5
        Else
            i = 0
            Do
                Temps = Temps _
                & Singuliere(i) _
                & ControlChars.Tab _
                & Auxiliaires(i) _
                & participe.Text _
                & ControlChars.CrLf
                i += 1
            Loop While i <= 2

            ' Line for elle: the participle gets feminine "e", for example "senti" becomes
            ' "sentie".
            Temps = Temps _
                & Singuliere(3) _
                & ControlChars.Tab _
                & Auxiliaires(3) _
                & participe.Text _
                & "e" _
                & ControlChars.CrLf

            ' Entries 4 to 6 (nous, vous, ils) get plural "s"; nous and vous are always written in
            ' the plural form here.
            i = 4
            Do
                Temps = Temps _
                & Singuliere(i) _
                & ControlChars.Tab _
                & Auxiliaires(i) _
                & participe.Text _
                & "s" _
                & ControlChars.CrLf
                i += 1
            Loop While i <= 6

            ' Line for elles: feminine plural "es", for example "senties".
            Temps = Temps _
                & Singuliere(7) _
                & ControlChars.Tab _
                & Auxiliaires(7) _
                & participe.Text _
                & "es" _
                & ControlChars.CrLf

        End If

        Conjugaison.Text = Temps

        ' Search cursor. Each InStr starts one past the previous match, so the search always moves
        ' forward through the text.
        Increment1 = 1

        If derniereL <> ("*") Then
            z = 0
            Do
                ' Searching after the previous match keeps the words in line order. It also lets
                ' the second of two identical forms, such as "aurais " in the conditional, find
                ' its own occurrence. The trailing space keeps "soit " from matching inside
                ' "soient ".
                Increment1 = InStr(Increment1 + 1, Conjugaison.Text, AvoirP(z), CompareMethod.Binary)
                Increment2 = AvoirP(z).Length
                ' InStr gives a 1-based position while Select takes a 0-based start, hence the -1.
                ' The length includes the trailing space of the form.
                Conjugaison.Select(Increment1 - 1, Increment2)
                Conjugaison.SelectionColor = System.Drawing.Color.Blue
                z += 1
            Loop While z <= 5
        Else
            z = 0
            Do
                ' Runs over all eight être entries. Duplicate forms such as "soit " for il/on and
                ' elle still find two different lines because the search keeps moving forward.
                Increment1 = InStr(Increment1 + 1, Conjugaison.Text, Auxiliaires(z), CompareMethod.Binary)
                Increment2 = Auxiliaires(z).Length
                Conjugaison.Select(Increment1 - 1, Increment2)
                Conjugaison.SelectionColor = System.Drawing.Color.Blue
                z += 1
            Loop While z <= 7
        End If

    End Sub

    ''' <summary>
    ''' Pluperfect subjunctive. The layout, the gender agreement and the blue colouring are
    ''' identical to Passe_Click; only the auxiliary forms differ.
    ''' </summary>
    Private Sub PlusParfait_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PlusParfait.Click

        Dim Auxiliaires(7) As String
        Dim Singuliere(7) As String
        Dim AvoirP(5) As String
        Dim Plurielle(5) As String
        Dim i As Integer
        Dim Temps As String
        Dim Increment1 As Integer
        Dim Increment2 As Integer
        Dim z As Integer

        Auxiliaires(0) = "fusse "
        Auxiliaires(1) = "fusses "
        ' "fût " appears twice in a row. The forward-moving search in the colouring loop matches
        ' the second copy on the elle line.
        Auxiliaires(2) = "fût "
        Auxiliaires(3) = "fût "
        Auxiliaires(4) = "fussions "
        Auxiliaires(5) = "fussiez "
        Auxiliaires(6) = "fussent "
        Auxiliaires(7) = "fussent "

        Singuliere(0) = "que je " + ControlChars.Tab + ControlChars.Tab
        Singuliere(1) = "que tu " + ControlChars.Tab + ControlChars.Tab
        Singuliere(2) = "qu'il, on " + ControlChars.Tab + ControlChars.Tab
        Singuliere(3) = "qu'elle " + ControlChars.Tab + ControlChars.Tab
        Singuliere(4) = "que nous " + ControlChars.Tab
        Singuliere(5) = "que vous " + ControlChars.Tab
        Singuliere(6) = "qu'ils " + ControlChars.Tab + ControlChars.Tab
        Singuliere(7) = "qu'elles " + ControlChars.Tab + ControlChars.Tab

        AvoirP(0) = "eusse "
        AvoirP(1) = "eusses "
        AvoirP(2) = "eût "
        AvoirP(3) = "eussions "
        AvoirP(4) = "eussiez "
        AvoirP(5) = "eussent "

        Plurielle(0) = "que j' " + ControlChars.Tab + ControlChars.Tab
        Plurielle(1) = "que tu " + ControlChars.Tab + ControlChars.Tab
        Plurielle(2) = "qu'il, elle, on "
        Plurielle(3) = "que nous " + ControlChars.Tab
        Plurielle(4) = "que vous " + ControlChars.Tab
        Plurielle(5) = "qu'ils, elles " + ControlChars.Tab

        Temps = ""

        If derniereL <> "*" Then
            i = 0
            Do
                Temps = Temps _
                    & Plurielle(i) _
                    & ControlChars.Tab _
                    & AvoirP(i) _
                    & participe.Text _
                    & ControlChars.CrLf
                i += 1
            Loop While i <= 5
        Else
            i = 0
            Do
                Temps = Temps _
                & Singuliere(i) _
                & ControlChars.Tab _
                & Auxiliaires(i) _
                & participe.Text _
                & ControlChars.CrLf
                i += 1
            Loop While i <= 2

            Temps = Temps _
                & Singuliere(3) _
                & ControlChars.Tab _
                & Auxiliaires(3) _
                & participe.Text _
                & "e" _
                & ControlChars.CrLf

            i = 4
            Do
                Temps = Temps _
                & Singuliere(i) _
                & ControlChars.Tab _
                & Auxiliaires(i) _
                & participe.Text _
                & "s" _
                & ControlChars.CrLf
                i += 1
            Loop While i <= 6

            Temps = Temps _
                & Singuliere(7) _
                & ControlChars.Tab _
                & Auxiliaires(7) _
                & participe.Text _
                & "es" _
                & ControlChars.CrLf

        End If

        Conjugaison.Text = Temps

        Increment1 = 1

        If derniereL <> ("*") Then
            z = 0
            Do
                ' Each search starts one past the previous match, so repeated forms are coloured
                ' in line order.
                Increment1 = InStr(Increment1 + 1, Conjugaison.Text, AvoirP(z), CompareMethod.Binary)
                Increment2 = AvoirP(z).Length
                Conjugaison.Select(Increment1 - 1, Increment2)
                Conjugaison.SelectionColor = System.Drawing.Color.Blue
                z += 1
            Loop While z <= 5
        Else
            z = 0
            Do
                Increment1 = InStr(Increment1 + 1, Conjugaison.Text, Auxiliaires(z), CompareMethod.Binary)
                Increment2 = Auxiliaires(z).Length
                Conjugaison.Select(Increment1 - 1, Increment2)
                Conjugaison.SelectionColor = System.Drawing.Color.Blue
                z += 1
            Loop While z <= 7
        End If

    End Sub

#End Region

#Region "Temps simples du conditionnel - radical + finale"

    ''' <summary>
    ''' Present conditional, built like the present subjunctive but without "que" and with endings
    ''' padded to eight characters.
    ''' </summary>
    Private Sub presentC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles presentC.Click

        Dim z As Integer

        Dim Plurielle(5) As String
        Dim Singuliere(6) As String

        ' The padding keeps every ending at the eight characters of "tiraient", which the
        ' fixed-width colouring below relies on.
        Plurielle(0) = "tirais  "
        Plurielle(1) = "tirais  "
        Plurielle(2) = "tirait  "
        Plurielle(3) = "tirions "
        Plurielle(4) = "tiriez  "
        Plurielle(5) = "tiraient"

        Singuliere(0) = "je " + ControlChars.Tab + ControlChars.Tab
        Singuliere(1) = "tu " + ControlChars.Tab + ControlChars.Tab
        Singuliere(2) = "il, elle, on "
        Singuliere(3) = "nous " + ControlChars.Tab
        Singuliere(4) = "vous " + ControlChars.Tab
        Singuliere(5) = "ils, elles " + ControlChars.Tab
        ' Elided pronoun, chosen in place of entry 0 when premiereL is one of the listed vowels.
        Singuliere(6) = "j' " + ControlChars.Tab + ControlChars.Tab

        Dim Temps As String
        Temps = ""

        z = 0
        Do
            If (premiereL = "a" Or premiereL = "e" Or _
                premiereL = "i" Or premiereL = "o" Or _
                premiereL = "u" Or premiereL = "é") And z = 0 Then
                Temps = Temps _
                & Singuliere(6) _
                & ControlChars.Tab _
                & radical.Text _
                & Plurielle(z) _
                & ControlChars.CrLf
            Else
                Temps = Temps _
                & Singuliere(z) _
                & ControlChars.Tab _
                & radical.Text _
                & Plurielle(z) _
                & ControlChars.CrLf
            End If
            z += 1
        Loop While z <= 5

        Conjugaison.Text = Temps

        Dim EffaceS As Integer = 1

        Do While EffaceS <> Nothing
            EffaceS = InStr(EffaceS + 1, Conjugaison.Text, ControlChars.Lf)
            If EffaceS = Nothing Then Exit Do

            ' Lf at 1-based p gives the eight-character ending at 0-based p-9 through p-2.
            Conjugaison.Select(EffaceS - 9, 8)

            Conjugaison.SelectionColor = Color.Red

        Loop

    End Sub

#End Region


#Region "Temps composés du conditionnel"

    'Passé 1 du conditionnel

    Private Sub PasseC1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseC1.Click

        ' Conditional past, first form: conditional of être or avoir plus participe.Text. The
        ' branching, agreement and colouring are identical to Passe_Click.
        Dim Auxiliaires(7) As String
        Dim Singuliere(7) As String
        Dim AvoirP(5) As String
        Dim Plurielle(5) As String
        Dim i As Integer
        Dim Temps As String
        Dim Increment1 As Integer
        Dim Increment2 As Integer
        Dim z As Integer

        Auxiliaires(0) = "serais "
        Auxiliaires(1) = "serais "
        Auxiliaires(2) = "serait "
        Auxiliaires(3) = "serait "
        Auxiliaires(4) = "serions "
        Auxiliaires(5) = "seriez "
        Auxiliaires(6) = "seraient "
        Auxiliaires(7) = "seraient "

        Singuliere(0) = "je " + ControlChars.Tab + ControlChars.Tab
        Singuliere(1) = "tu " + ControlChars.Tab + ControlChars.Tab
        ' Shorter pronouns than in the subjunctive, so some entries carry one tab instead of two.
        Singuliere(2) = "il, on " + ControlChars.Tab
        Singuliere(3) = "elle " + ControlChars.Tab + ControlChars.Tab
        Singuliere(4) = "nous " + ControlChars.Tab
        Singuliere(5) = "vous " + ControlChars.Tab
        Singuliere(6) = "ils " + ControlChars.Tab + ControlChars.Tab
        Singuliere(7) = "elles " + ControlChars.Tab

        ' Entries 0 and 1 are the same form. The forward search in the colouring loop gives each
        ' of them its own line.
        AvoirP(0) = "aurais "
        AvoirP(1) = "aurais "
        AvoirP(2) = "aurait "
        AvoirP(3) = "aurions "
        AvoirP(4) = "auriez "
        AvoirP(5) = "auraient "

        Plurielle(0) = "j' " + ControlChars.Tab + ControlChars.Tab
        Plurielle(1) = "tu " + ControlChars.Tab + ControlChars.Tab
        Plurielle(2) = "il, elle, on "
        Plurielle(3) = "nous " + ControlChars.Tab
        Plurielle(4) = "vous " + ControlChars.Tab
        Plurielle(5) = "ils, elles " + ControlChars.Tab

        Temps = ""

        If derniereL <> "*" Then
            i = 0
            Do
                Temps = Temps _
                    & Plurielle(i) _
                    & ControlChars.Tab _
                    & AvoirP(i) _
                    & participe.Text _
                    & ControlChars.CrLf
                i += 1
            Loop While i <= 5
        Else
            i = 0
            Do
                Temps = Temps _
                & Singuliere(i) _
                & ControlChars.Tab _
                & Auxiliaires(i) _
                & participe.Text _
                & ControlChars.CrLf
                i += 1
            Loop While i <= 2

            Temps = Temps _
                & Singuliere(3) _
                & ControlChars.Tab _
                & Auxiliaires(3) _
                & participe.Text _
                & "e" _
                & ControlChars.CrLf

            i = 4
            Do
                Temps = Temps _
                & Singuliere(i) _
                & ControlChars.Tab _
                & Auxiliaires(i) _
                & participe.Text _
                & "s" _
                & ControlChars.CrLf
                i += 1
            Loop While i <= 6

            Temps = Temps _
                & Singuliere(7) _
                & ControlChars.Tab _
                & Auxiliaires(7) _
                & participe.Text _
                & "es" _
                & ControlChars.CrLf

        End If

        Conjugaison.Text = Temps

        Increment1 = 1

        If derniereL <> ("*") Then
            z = 0
            Do
                Increment1 = InStr(Increment1 + 1, Conjugaison.Text, AvoirP(z), CompareMethod.Binary)
                Increment2 = AvoirP(z).Length
                Conjugaison.Select(Increment1 - 1, Increment2)
                Conjugaison.SelectionColor = System.Drawing.Color.Blue
                z += 1
            Loop While z <= 5
        Else
            z = 0
            Do
                Increment1 = InStr(Increment1 + 1, Conjugaison.Text, Auxiliaires(z), CompareMethod.Binary)
                Increment2 = Auxiliaires(z).Length
                Conjugaison.Select(Increment1 - 1, Increment2)
                Conjugaison.SelectionColor = System.Drawing.Color.Blue
                z += 1
            Loop While z <= 7
        End If

    End Sub


    'Passé 2 du conditionnel

    Private Sub PasseC2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseC2.Click

        ' Conditional past, second form. It uses the same auxiliary forms as PlusParfait_Click,
        ' with the pronouns lacking "que".
        Dim Auxiliaires(7) As String
        Dim Singuliere(7) As String
        Dim AvoirP(5) As String
        Dim Plurielle(5) As String
        Dim i As Integer
        Dim Temps As String
        Dim Increment1 As Integer
        Dim Increment2 As Integer
        Dim z As Integer

        Auxiliaires(0) = "fusse "
        Auxiliaires(1) = "fusses "
        Auxiliaires(2) = "fût "
        Auxiliaires(3) = "fût "
        Auxiliaires(4) = "fussions "
        Auxiliaires(5) = "fussiez "
        Auxiliaires(6) = "fussent "
        Auxiliaires(7) = "fussent "

        Singuliere(0) = "je " + ControlChars.Tab + ControlChars.Tab
        Singuliere(1) = "tu " + ControlChars.Tab + ControlChars.Tab
        Singuliere(2) = "il, on " + ControlChars.Tab
        Singuliere(3) = "elle " + ControlChars.Tab + ControlChars.Tab
        Singuliere(4) = "nous " + ControlChars.Tab
        Singuliere(5) = "vous " + ControlChars.Tab
        Singuliere(6) = "ils " + ControlChars.Tab + ControlChars.Tab
        Singuliere(7) = "elles " + ControlChars.Tab

        AvoirP(0) = "eusse "
        AvoirP(1) = "eusses "
        AvoirP(2) = "eût "
        AvoirP(3) = "eussions "
        AvoirP(4) = "eussiez "
        AvoirP(5) = "eussent "

        Plurielle(0) = "j' " + ControlChars.Tab + ControlChars.Tab
        Plurielle(1) = "tu " + ControlChars.Tab + ControlChars.Tab
        Plurielle(2) = "il, elle, on "
        Plurielle(3) = "nous " + ControlChars.Tab
        Plurielle(4) = "vous " + ControlChars.Tab
        Plurielle(5) = "ils, elles " + ControlChars.Tab

        Temps = ""

        If derniereL <> "*" Then
            i = 0
            Do
                Temps = Temps _
                    & Plurielle(i) _
                    & ControlChars.Tab _
                    & AvoirP(i) _
                    & participe.Text _
                    & ControlChars.CrLf
                i += 1
            Loop While i <= 5
        Else
            i = 0
            Do
                Temps = Temps _
                & Singuliere(i) _
                & ControlChars.Tab _
                & Auxiliaires(i) _
                & participe.Text _
                & ControlChars.CrLf
                i += 1
            Loop While i <= 2

            Temps = Temps _
                & Singuliere(3) _
                & ControlChars.Tab _
                & Auxiliaires(3) _
                & participe.Text _
                & "e" _
                & ControlChars.CrLf

            i = 4
            Do
                Temps = Temps _
                & Singuliere(i) _
                & ControlChars.Tab _
                & Auxiliaires(i) _
                & participe.Text _
                & "s" _
                & ControlChars.CrLf
                i += 1
            Loop While i <= 6

            Temps = Temps _
                & Singuliere(7) _
                & ControlChars.Tab _
                & Auxiliaires(7) _
                & participe.Text _
                & "es" _
                & ControlChars.CrLf

        End If

        Conjugaison.Text = Temps

        Increment1 = 1

        If derniereL <> ("*") Then
            z = 0
            Do
                ' Starting one past the last match keeps "eusse " from matching the start of
                ' "eusses " on an earlier line. It also orders the matches line by line.
                Increment1 = InStr(Increment1 + 1, Conjugaison.Text, AvoirP(z), CompareMethod.Binary)
                Increment2 = AvoirP(z).Length
                Conjugaison.Select(Increment1 - 1, Increment2)
                Conjugaison.SelectionColor = System.Drawing.Color.Blue
                z += 1
            Loop While z <= 5
        Else
            z = 0
            Do
                Increment1 = InStr(Increment1 + 1, Conjugaison.Text, Auxiliaires(z), CompareMethod.Binary)
                Increment2 = Auxiliaires(z).Length
                Conjugaison.Select(Increment1 - 1, Increment2)
                Conjugaison.SelectionColor = System.Drawing.Color.Blue
                z += 1
            Loop While z <= 7
        End If

    End Sub

#End Region

    ''' <summary>
    ''' Parses the newly selected verb string into infinitif, radical, participe and the two fields.
    ''' The tense handlers then use that state.
    ''' </summary>
    Private Sub Verbes_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Verbes.SelectedIndexChanged

        Dim i As String

        ' SelectedItem has to be non-null here. The string has to be long enough for the Substring
        ' calls below: at least three characters after any "*" is removed.
        i = Verbes.SelectedItem.ToString
        ' Stored in Aconjuguer so the Activated handler can redo the same derivation later.
        Aconjuguer = i

        ' The final character is taken whether or not it is "*". For "sentir" it is "r", which
        ' selects avoir.
        derniereL = i.Substring(Len(i) - 1, 1)

        If derniereL = "*" Then
            ' Drops the trailing "*", so a string such as "partir*" becomes "partir" in the
            ' infinitif box.
            infinitif.Text = i.Substring(0, Len(Verbes.SelectedItem) - 1)
        Else
            infinitif.Text = i
        End If

        ' Removes the last three characters of the infinitive: "sentir" gives "sen", the stem the
        ' simple tenses append endings such as "te" or "tirais" to.
        radical.Text = infinitif.Text.Substring(0, Len(infinitif.Text) - 3)
        ' Participle formed as stem plus "ti": "sen" gives "senti".
        participe.Text = radical.Text + "ti"

        ' Read after the "*" has been removed, so it is always the infinitive's first letter.
        premiereL = infinitif.Text.Substring(0, 1)

    End Sub

    ''' <summary>
    ''' Rebuilds the same derived state from Aconjuguer each time the form is activated, so the
    ''' tense buttons work without a new selection in Verbes. Aconjuguer must hold a non-empty verb
    ''' string with an infinitive of at least three characters, or the Substring calls throw.
    ''' </summary>
    Private Sub TroisiemeSentirS_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated

        Dim i As String

        i = Aconjuguer
        ' Same parsing steps as Verbes_SelectedIndexChanged, applied to the stored string instead
        ' of the list selection.
        derniereL = i.Substring(Len(i) - 1, 1)

        If derniereL = "*" Then
            infinitif.Text = i.Substring(0, Len(i) - 1)
        Else
            infinitif.Text = i
        End If

        radical.Text = infinitif.Text.Substring(0, Len(infinitif.Text) - 3)
        participe.Text = radical.Text + "ti"

        premiereL = infinitif.Text.Substring(0, 1)

    End Sub

    ''' <summary>
    ''' Closes both this form and the TroisiemeSentir form reached through My.Forms.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        ' Closes the other form before this one.
        My.Forms.TroisiemeSentir.Close()
        Me.Close()

    End Sub

End Class
