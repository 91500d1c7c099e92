''' <summary>
''' Conjugates a verb into the rich text box Conjugaison, one tense per button. Choosing a verb in
''' Verbes, or activating the form, builds the radical, the past participle and the first letter
''' from the infinitive. Every tense handler reads these, so a verb must be loaded before a tense is
''' clicked. Simple tenses join a pronoun, the radical and an ending, turn "je" into "j'" before a
''' vowel, and color the endings red. Compound tenses put a form of avoir before the participle and
''' color that form blue. The subjunctive is shown on the form TroisiemeLuireS, which closes
''' together with this one.
''' </summary>
Public Class TroisiemeLuire

    ''' <summary>
    ''' First letter of the infinitive. The simple-tense handlers use it to choose between "je" and
    ''' "j'".
    ''' </summary>
    Dim premiereL As String
    ''' <summary>
    ''' Indexes 0 to 5 are the six persons in order. Index 6 is the elided first person, used only
    ''' in place of index 0. The tabs pad each pronoun so the radicals line up in one column.
    ''' </summary>
    Dim pronom() As String = {"je " & vbTab & vbTab, "tu " & vbTab & vbTab, "il, elle, on ", "nous " & vbTab, "vous " & vbTab, "ils, elles " & vbTab, "j' " & vbTab & vbTab}

    Private Sub present_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles present.Click
        Dim i As Integer
        ' Each ending is padded with spaces to five characters, so a fixed-width selection below
        ' can cover any of them.
        Dim terminaison() As String = {"is   ", "is   ", "it   ", "isons", "isez ", "isent"}
        Dim texte As String = ""

        For i = 0 To 5


            ' Elision applies only to the first person singular, and only when the first letter is
            ' a lowercase a, e, i, o or u, or é. Any other first letter, including an uppercase
            ' vowel, keeps "je".
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And i = 0 Then
                texte = texte & pronom(6) & vbTab & radical.Text & terminaison(i) & vbCrLf
            Else
                texte = texte & pronom(i) & vbTab & radical.Text & terminaison(i) & vbCrLf

            End If
        Next

        Conjugaison.Text = texte

        ' Colors each line's ending by finding successive line feeds. Each InStr search starts one
        ' character after the previous hit, and the loop ends when InStr returns 0.
        i = 1
        Do While i
            i = InStr(i + 1, Conjugaison.Text, vbLf)

            ' InStr is 1-based and Select is 0-based. So for a line feed at position p, Select(p -
            ' 6, 5) covers 1-based positions p - 5 to p - 1, the five characters just before the
            ' break. Those are the padded ending when the control stores each break as a single
            ' line feed.
            If i = 0 Then Exit Do Else Conjugaison.Select(i - 6, 5)
            Conjugaison.SelectionColor = Color.Red
        Loop

    End Sub

    Private Sub imparfait_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imparfait.Click

        Dim i As Integer
        ' These endings are padded to seven characters, matching the seven-character window used
        ' by Select(i - 8, 7) below.
        Dim terminaison() As String = {"isais  ", "isais  ", "isait  ", "isions ", "isiez  ", "isaient"}
        Dim texte As String = ""

        For i = 0 To 5
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And i = 0 Then
                texte = texte & pronom(6) & vbTab & radical.Text & terminaison(i) & vbCrLf
            Else
                texte = texte & pronom(i) & vbTab & radical.Text & terminaison(i) & vbCrLf

            End If
        Next

        Conjugaison.Text = texte

        i = 1
        Do While i
            i = InStr(i + 1, Conjugaison.Text, vbLf)

            ' Same arithmetic as in present_Click, widened: a line feed at p selects the seven
            ' characters from 1-based p - 7 to p - 1.
            If i = 0 Then Exit Do Else Conjugaison.Select(i - 8, 7)
            Conjugaison.SelectionColor = Color.Red
        Loop

    End Sub

    Private Sub futur_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles futur.Click

        Dim i As Integer
        Dim terminaison() As String = {"irai ", "iras ", "ira  ", "irons", "irez ", "iront"}
        Dim texte As String = ""

        For i = 0 To 5
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And i = 0 Then
                texte = texte & pronom(6) & vbTab & radical.Text & terminaison(i) & vbCrLf
            Else
                texte = texte & pronom(i) & vbTab & radical.Text & terminaison(i) & vbCrLf

            End If
        Next

        Conjugaison.Text = texte

        i = 1
        Do While i
            i = InStr(i + 1, Conjugaison.Text, vbLf)

            If i = 0 Then Exit Do Else Conjugaison.Select(i - 6, 5)
            Conjugaison.SelectionColor = Color.Red
        Loop

    End Sub

    Private Sub imperatif_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imperatif.Click

        Dim i As Integer
        ' The imperative has only three persons and no pronouns, so each line is just the radical
        ' plus the ending.
        Dim terminaison() As String = {"is   ", "isons", "isez "}
        Dim texte As String = ""

        For i = 0 To 2
            texte = texte & radical.Text & terminaison(i) & vbCrLf
        Next

        Conjugaison.Text = texte

        i = 1
        Do While i
            i = InStr(i + 1, Conjugaison.Text, vbLf)

            If i = 0 Then Exit Do Else Conjugaison.Select(i - 6, 5)
            Conjugaison.SelectionColor = Color.Red
        Loop

    End Sub

    Private Sub PasseSimple_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseSimple.Click

        ' Passé simple endings are also seven characters wide, so the highlighting reuses the
        ' seven-character window.
        Dim passesimple() As String = {"isis   ", "isis   ", "isit   ", "isîmes ", "isîtes ", "isirent"}
        Dim suffixe As String = radical.Text.Substring(0, Len(radical.Text) - 1)
        Dim i As Integer

        Dim texte As String = ""
        For i = 0 To 5
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And i = 0 Then
                texte = texte & pronom(6) & vbTab & radical.Text & passesimple(i) & vbCrLf
            Else
                texte = texte & pronom(i) & vbTab & radical.Text & passesimple(i) & vbCrLf
            End If
        Next

        Conjugaison.Text = texte

        i = 1
        Do While i
            i = InStr(i + 1, Conjugaison.Text, vbLf)

            If i = 0 Then Exit Do Else Conjugaison.Select(i - 8, 7)
            Conjugaison.SelectionColor = Color.Red
        Loop

    End Sub

    Private Sub PasseCompose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseCompose.Click

        Dim avoir() As String = {"ai ", "as ", "a ", "avons ", "avez ", "ont "}
        ' The first person is always "j' " here because every form of avoir begins with a vowel,
        ' so no premiereL test is needed.
        Dim avoir1() As String = {"j' " & vbTab & vbTab, "tu " & vbTab & vbTab, "il, elle, on ", "nous " & vbTab, "vous " & vbTab, "ils, elles " & vbTab}
        Dim i, longueur, j As Integer
        Dim texte As String = ""

        For i = 0 To 5
            texte = texte & avoir1(i) & vbTab & avoir(i) & participe.Text & vbCrLf
        Next

        Conjugaison.Text = texte

        i = 1
        ' Each auxiliary is searched for starting just after the previous match. This is why a
        ' repeated form, such as the second "avais ", is found on its own line and not on the
        ' first line again.
        For j = 0 To 5
            i = InStr(i + 1, Conjugaison.Text, avoir(j))
            longueur = avoir(j).Length
            ' Subtracting 1 converts the 1-based InStr result into the 0-based start that Select
            ' expects. The length is that of the auxiliary, including its trailing space.
            Conjugaison.Select(i - 1, longueur)
            Conjugaison.SelectionColor = Color.Blue
        Next

    End Sub

    Private Sub PlusParfait_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PlusParfait.Click

        ' Same layout and blue highlighting as PasseCompose_Click, using the imperfect of avoir.
        Dim pbs() As String = {"avais ", "avais ", "avait ", "avions ", "aviez ", "avaient "}
        Dim pbs1() As String = {"j' " & vbTab & vbTab, "tu " & vbTab & vbTab, "il, elle, on ", "nous " & vbTab, "vous " & vbTab, "ils, elles " & vbTab}
        Dim i, longueur, j As Integer
        Dim texte As String = ""

        For i = 0 To 5
            texte = texte & pbs1(i) & vbTab & pbs(i) & participe.Text & vbCrLf
        Next

        Conjugaison.Text = texte

        i = 1
        For j = 0 To 5
            i = InStr(i + 1, Conjugaison.Text, pbs(j))
            longueur = pbs(j).Length
            Conjugaison.Select(i - 1, longueur)
            Conjugaison.SelectionColor = Color.Blue
        Next

    End Sub

    Private Sub PasseAnterieur_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseAnterieur.Click

        ' Same layout and blue highlighting, using the passé simple of avoir.
        Dim pbs() As String = {"eus ", "eus ", "eut ", "eûmes ", "eûtes ", "eurent "}
        Dim pbs1() As String = {"j' " & vbTab & vbTab, "tu " & vbTab & vbTab, "il, elle, on ", "nous " & vbTab, "vous " & vbTab, "ils, elles " & vbTab}
        Dim i, longueur, j As Integer
        Dim texte As String = ""

        For i = 0 To 5
            texte = texte & pbs1(i) & vbTab & pbs(i) & participe.Text & vbCrLf
        Next

        Conjugaison.Text = texte

        i = 1
        For j = 0 To 5
            i = InStr(i + 1, Conjugaison.Text, pbs(j))
            longueur = pbs(j).Length
            Conjugaison.Select(i - 1, longueur)
            Conjugaison.SelectionColor = Color.Blue
        Next

    End Sub

    Private Sub FuturAnterieur_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FuturAnterieur.Click

        ' Same layout and blue highlighting, using the future of avoir.
        Dim pbs() As String = {"aurai ", "auras ", "aura ", "aurons ", "aurez ", "auront "}
        Dim pbs1() As String = {"j' " & vbTab & vbTab, "tu " & vbTab & vbTab, "il, elle, on ", "nous " & vbTab, "vous " & vbTab, "ils, elles " & vbTab}
        Dim i, longueur, j As Integer
        Dim texte As String = ""

        For i = 0 To 5
            texte = texte & pbs1(i) & vbTab & pbs(i) & participe.Text & vbCrLf
        Next

        Conjugaison.Text = texte

        i = 1
        For j = 0 To 5
            i = InStr(i + 1, Conjugaison.Text, pbs(j))
            longueur = pbs(j).Length
            Conjugaison.Select(i - 1, longueur)
            Conjugaison.SelectionColor = Color.Blue
        Next

    End Sub

    Private Sub Verbes_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Verbes.SelectedIndexChanged
        infinitif.Text = Verbes.SelectedItem.ToString

        ' Stores the chosen verb in the shared Aconjuguer, which TroisiemeLuire_Activated reads
        ' back.
        Aconjuguer = infinitif.Text

        ' Drops the last three letters of the infinitive. For example, "luire" (5 letters) gives
        ' radical "lu", so the present tense reads "luis" and the participle reads "lui". An
        ' infinitive shorter than three characters makes Substring throw.
        radical.Text = infinitif.Text.Substring(0, Len(infinitif.Text) - 3)
        participe.Text = radical.Text & "i"

        premiereL = infinitif.Text.Substring(0, 1)
    End Sub

    ''' <summary>
    ''' Runs on each activation and rebuilds the radical, participle and first letter from
    ''' Aconjuguer. An empty Aconjuguer makes Substring throw.
    ''' </summary>
    Private Sub TroisiemeLuire_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        infinitif.Text = Aconjuguer
        radical.Text = infinitif.Text.Substring(0, Len(infinitif.Text) - 3)
        participe.Text = radical.Text & "i"
        premiereL = infinitif.Text.Substring(0, 1)

    End Sub

    Private Sub BtnSubjonctif_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSubjonctif.Click
        ' Opens the subjunctive on a separate form. This form stays open.
        TroisiemeLuireS.Show()

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Closes the subjunctive form first, so it does not stay open after this form closes.
        TroisiemeLuireS.Close()
        Me.Close()
    End Sub
End Class
