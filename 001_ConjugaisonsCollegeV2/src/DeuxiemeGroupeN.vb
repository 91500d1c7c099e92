''' <summary>
''' Conjugates a second-group verb, taken from the shared value AconjuguerG2, into the Conjugaison
''' rich text box, one tense per button. Each activation derives the infinitive, its radical (the
''' infinitive minus its last two letters), the participle and the first letter again. It keeps the
''' first and last letters in fields that every tense handler reads afterward. Simple tenses join
''' pronoun, radical and a padded ending per line, then colour the endings red. Compound tenses join
''' pronoun, auxiliary and participle and colour the auxiliary blue; a trailing "*" on the
''' infinitive switches them to être with agreement.
''' </summary>
Public Class DeuxiemeGroupeN

    ''' <summary>
    ''' Both are set in the Activated handler. premiereL is the infinitive's first letter and
    ''' chooses the elided "j'". derniereL is the last raw character and is "*" when compound tenses
    ''' must use être.
    ''' </summary>
    Dim premiereL, derniereL As String
    ''' <summary>
    ''' Indexes 0 to 5 are the six persons in order. Index 6 is the elided first person, used
    ''' instead of index 0 before a vowel. The tabs pad each pronoun so the conjugated forms line up
    ''' in one column.
    ''' </summary>
    Dim pronom() As String = {"je " & vbTab & vbTab, "tu " & vbTab & vbTab, "il, elle, on ", "nous " & vbTab, "vous " & vbTab, "ils, elles " & vbTab, "j' " & vbTab & vbTab}

    Private Sub present_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles present.Click
        Dim i As Integer
        Dim phrase As String = ""
        ' Each ending is space-padded to six characters, so the red highlight below can select a
        ' fixed width back from every line break.
        Dim terminaison() As String = {"is    ", "is    ", "it    ", "issons", "issez ", "issent"} ' C'est 1 tableau
        Dim Car As String ' 1 seul caractere Texte 1ère lettre infinitif

        For i = 0 To 5
            Car = premiereL 'Que si PREMIER caratere

            ' Only the first person elides, and only when the first letter is one of these
            ' lowercase vowels. For example "agir" gives "j' agis" while "finir" gives "je finis".
            If (Car = "a" Or Car = "e" Or Car = "i" Or Car = "o" Or Car = "u" Or Car = "é") And i = 0 Then
                phrase = phrase & pronom(6) & (vbTab & radical.Text) & terminaison(i) & vbCrLf

            Else : phrase = phrase & pronom(i) & (vbTab & radical.Text) & terminaison(i) & vbCrLf
            End If

        Next i
        Conjugaison.Text = phrase
        i = 1
        Do While i <> 0
            ' InStr is 1-based, so starting at i + 1 moves past the previous line break. The loop
            ' ends when no further LF is found, after the sixth line.
            i = InStr(i + 1, Conjugaison.Text, vbLf)
            If i = 0 Then Exit Do
            ' The offset assumes the control holds each line break as a single LF, as a
            ' RichTextBox does. An LF at 1-based position p is 0-based p - 1, so a six-character
            ' ending spans p - 7 to p - 2. For "finir", the first line "je" + tabs + "finis    "
            ' is 15 characters, p is 16, and the selection covers 9 to 14.
            Conjugaison.Select(i - 7, 6)
            Conjugaison.SelectionColor = Color.Red
        Loop

    End Sub

    Private Sub imparfait_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imparfait.Click

        Dim i As Integer
        Dim phrase As String = ""
        ' Imperfect endings are padded to eight characters, matching Select(i - 9, 8) below.
        Dim terminaison() As String = {"issais  ", "issais  ", "issait  ", "issions ", "issiez  ", "issaient"}
        Dim car As String


        For i = 0 To 5
            car = premiereL

            If (car = "a" Or car = "e" Or car = "i" Or car = "o" Or car = "u" Or car = "é") And i = 0 Then
                phrase = phrase & pronom(6) & (vbTab & radical.Text) & terminaison(i) & vbCrLf

            Else : phrase = phrase & pronom(i) & (vbTab & radical.Text) & terminaison(i) & vbCrLf
            End If
        Next
        Conjugaison.Text = phrase
        i = 1
        Do While i <> 0
            i = InStr(i + 1, Conjugaison.Text, vbLf)
            If i = 0 Then Exit Do
            Conjugaison.Select(i - 9, 8)
            Conjugaison.SelectionColor = Color.Red
        Loop

    End Sub

    Private Sub futur_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles futur.Click

        Dim i As Integer
        Dim phrase As String = ""
        ' Future endings are padded to five characters, matching Select(i - 6, 5) below.
        Dim terminaison() As String = {"irai ", "iras ", "ira  ", "irons", "irez ", "iront"}
        Dim car As String


        For i = 0 To 5
            car = premiereL

            If (car = "a" Or car = "e" Or car = "i" Or car = "o" Or car = "u" Or car = "é") And i = 0 Then
                phrase = phrase & pronom(6) & (vbTab & radical.Text) & terminaison(i) & vbCrLf

            Else : phrase = phrase & pronom(i) & (vbTab & radical.Text) & terminaison(i) & vbCrLf
            End If
        Next
        Conjugaison.Text = phrase
        i = 1
        Do While i <> 0
            i = InStr(i + 1, Conjugaison.Text, vbLf)
            If i = 0 Then Exit Do
            Conjugaison.Select(i - 6, 5)
            Conjugaison.SelectionColor = Color.Red
        Loop

    End Sub

    Private Sub imperatif_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imperatif.Click

        Dim i As Integer
        Dim phrase As String = ""
        ' Only the three imperative persons are produced, with no pronoun, so no elision test is
        ' needed.
        Dim terminaison() As String = {"is    ", "issons", "issez "}
        For i = 0 To 2
            phrase = phrase & radical.Text & terminaison(i) & vbCrLf
        Next
        Conjugaison.Text = phrase
        i = 1
        Do While i <> 0
            i = InStr(i + 1, Conjugaison.Text, vbLf)
            If i = 0 Then Exit Do
            Conjugaison.Select(i - 7, 6)
            Conjugaison.SelectionColor = Color.Red
        Loop

    End Sub

    Private Sub PasseSimple_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseSimple.Click
        Dim i As Integer
        Dim phrase As String = ""
        ' Five-character endings, matched by Select(i - 6, 5) below.
        Dim terminaison() As String = {"is   ", "is   ", "it   ", "îmes ", "îtes ", "irent"}
        Dim Car As String ' 1 seul caractere Texte 1ère lettre infinitif

        For i = 0 To 5
            Car = premiereL

            If (Car = "a" Or Car = "e" Or Car = "i" Or Car = "o" Or Car = "u" Or Car = "é") And i = 0 Then
                phrase = phrase & pronom(6) & (vbTab & radical.Text) & terminaison(i) & vbCrLf

            Else : phrase = phrase & pronom(i) & (vbTab & radical.Text) & terminaison(i) & vbCrLf
            End If

        Next i
        Conjugaison.Text = phrase
        i = 1
        Do While i <> 0
            i = InStr(i + 1, Conjugaison.Text, vbLf)
            If i = 0 Then Exit Do
            Conjugaison.Select(i - 6, 5)
            Conjugaison.SelectionColor = Color.Red
        Loop

    End Sub

    Private Sub PasseCompose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseCompose.Click

        ' There are eight rows for être: "est " and "sont " appear twice because il/on and elle,
        ' and ils and elles, get separate rows to carry different agreement.
        Dim auxiliairev() As String = {"suis ", "es ", "est ", "est ", "sommes ", "êtes ", "sont ", "sont "} ' Particuliers verbes de mouvement préfixés
        Dim pronomv() As String = {"je " & vbTab & vbTab, "tu " & vbTab & vbTab, "il, on " & vbTab, "elle " & vbTab & vbTab, "nous " & vbTab, "vous " & vbTab, "ils " & vbTab & vbTab, "elles " & vbTab}

        Dim auxiliaire() As String = {"ai ", "as ", "a ", "avons ", "avez ", "ont "}
        ' This local array hides the field pronom. Its first entry is the elided "j'" because
        ' every avoir form here begins with a vowel.
        Dim pronom() As String = {"j' " & vbTab & vbTab, "tu " & vbTab & vbTab, "il, elle, on ", "nous " & vbTab, "vous " & vbTab, "ils, elles " & vbTab}

        Dim phrase As String
        Dim i, longueur, ii As Integer

        phrase = ""
        ' Any last character other than "*" selects avoir with six rows and an unchanged
        ' participle.
        If derniereL <> "*" Then

            For i = 0 To 5 ' Tous les verbes simples : avoir ... chanter
                phrase = phrase & pronom(i) & vbTab & auxiliaire(i) & participe.Text & vbCrLf
            Next

        Else ' Si l'infinitif termine avec *

            For i = 0 To 2 ' 3 premières personnes solo

                phrase = phrase & pronomv(i) & vbTab & auxiliairev(i) & participe.Text & vbCrLf

            Next

            ' The participle agrees with the subject: elle adds "e", nous, vous and ils add "s",
            ' and elles adds "es". For example "parti" becomes "partie", "partis" and "parties".
            phrase = phrase & pronomv(3) & vbTab & auxiliairev(3) & participe.Text & "e" & vbCrLf

            For i = 4 To 6
                phrase = phrase & pronomv(i) & vbTab & auxiliairev(i) & participe.Text & "s" & vbCrLf

            Next

            phrase = phrase & pronomv(7) & vbTab & auxiliairev(7) & participe.Text & "es" & vbCrLf

        End If

        Conjugaison.Text = phrase
        i = 1

        ' The auxiliary is located by text search rather than by offset, since the auxiliaries
        ' differ in length.
        If derniereL <> "*" Then
            For ii = 0 To 5
                ' Each search starts one past the previous match, so repeated forms such as "est "
                ' and "sont " land on successive rows in order. Select(i - 1, …) converts the
                ' 1-based result to a 0-based start, and the length includes the trailing space.
                i = InStr(i + 1, Conjugaison.Text, auxiliaire(ii)) ' Rajout1 : (n +1, Expr...):
                longueur = auxiliaire(ii).Length
                Conjugaison.Select(i - 1, longueur)
                Conjugaison.SelectionColor = Color.Blue
            Next
        Else
            For ii = 0 To 7

                i = InStr(i + 1, Conjugaison.Text, auxiliairev(ii))
                longueur = auxiliairev(ii).Length
                Conjugaison.Select(i - 1, longueur)
                Conjugaison.SelectionColor = Color.Blue
            Next

        End If

    End Sub

    Private Sub PlusParfait_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PlusParfait.Click
        Dim auxiliairev() As String = {"étais ", "étais ", "était ", "était ", "étions ", "étiez ", "étaient ", "étaient "} ' Particuliers verbes de mouvement préfixés
        ' The first entry is "j'" here because "étais" begins with a vowel. Otherwise the rows
        ' follow the passé composé layout.
        Dim pronomv() As String = {"j' " & vbTab & vbTab, "tu " & vbTab & vbTab, "il, on " & vbTab, "elle " & vbTab & vbTab, "nous " & vbTab, "vous " & vbTab, "ils " & vbTab & vbTab, "elles " & vbTab}

        Dim auxiliaire() As String = {"avais ", "avais ", "avait ", "avions ", "aviez ", "avaient "}
        Dim pronom() As String = {"j' " & vbTab & vbTab, "tu " & vbTab & vbTab, "il, elle, on ", "nous " & vbTab, "vous " & vbTab, "ils, elles " & vbTab}

        Dim phrase As String
        Dim i, longueur, ii As Integer

        phrase = ""
        If derniereL <> "*" Then ' Si 2ème Gpe quelconque : PasseComp

            For i = 0 To 5 ' Tous les verbes simples : avoir ... chanter

                phrase = phrase & pronom(i) & vbTab & auxiliaire(i) & participe.Text & vbCrLf
            Next

        Else ' Si l'infinitif termine avec *

            For i = 0 To 2 ' 3 premières personnes solo
                phrase = phrase & pronomv(i) & vbTab & auxiliairev(i) & participe.Text & vbCrLf
            Next
            phrase = phrase & pronomv(3) & vbTab & auxiliairev(3) & participe.Text & "e" & vbCrLf

            For i = 4 To 6
                phrase = phrase & pronomv(i) & vbTab & auxiliairev(i) & participe.Text & "s" & vbCrLf
            Next

            phrase = phrase & pronomv(7) & vbTab & auxiliairev(7) & participe.Text & "es" & vbCrLf
        End If

        Conjugaison.Text = phrase
        i = 1

        If derniereL <> "*" Then
            For ii = 0 To 5
                ' This is the same forward search as in PasseCompose. "avais ", "étais " and
                ' "était " repeat, and the advancing start position keeps each match on its own
                ' row.
                i = InStr(i + 1, Conjugaison.Text, auxiliaire(ii)) ' Rajout1 : (n +1, Expr...):
                longueur = auxiliaire(ii).Length
                Conjugaison.Select(i - 1, longueur)
                Conjugaison.SelectionColor = Color.Blue
            Next
        Else
            For ii = 0 To 7

                i = InStr(i + 1, Conjugaison.Text, auxiliairev(ii))
                longueur = auxiliairev(ii).Length
                Conjugaison.Select(i - 1, longueur)
                Conjugaison.SelectionColor = Color.Blue
            Next

        End If

    End Sub


    Private Sub PasseAnterieur_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseAnterieur.Click
        ' "fus" and "fut" carry two trailing spaces, and the highlight length counts them.
        Dim auxiliairev() As String = {"fus  ", "fus  ", "fut  ", "fut  ", "fûmes ", "fûtes ", "furent ", "furent "} ' Particuliers verbes de mouvement préfixés
        ' The first person stays "je" because "fus" begins with a consonant.
        Dim pronomv() As String = {"je " & vbTab & vbTab, "tu " & vbTab & vbTab, "il, on " & vbTab, "elle " & vbTab & vbTab, "nous " & vbTab, "vous " & vbTab, "ils " & vbTab & vbTab, "elles " & vbTab}

        Dim auxiliaire() As String = {"eus ", "eus ", "eut ", "eûmes ", "eûtes ", "eurent "}
        Dim pronom() As String = {"j' " & vbTab & vbTab, "tu " & vbTab & vbTab, "il, elle, on ", "nous " & vbTab, "vous " & vbTab, "ils, elles " & vbTab}

        Dim phrase As String
        Dim i, longueur, ii As Integer

        phrase = ""
        If derniereL <> "*" Then ' Si 2ème Gpe quelconque : PasseComp

            For i = 0 To 5 ' Tous les verbes simples : avoir ... chanter

                phrase = phrase & pronom(i) & vbTab & auxiliaire(i) & participe.Text & vbCrLf
            Next

        Else ' Si l'infinitif termine avec *

            For i = 0 To 2 ' 3 premières personnes solo
                phrase = phrase & pronomv(i) & vbTab & auxiliairev(i) & participe.Text & vbCrLf
            Next
            phrase = phrase & pronomv(3) & vbTab & auxiliairev(3) & participe.Text & "e" & vbCrLf

            For i = 4 To 6
                phrase = phrase & pronomv(i) & vbTab & auxiliairev(i) & participe.Text & "s" & vbCrLf
            Next

            phrase = phrase & pronomv(7) & vbTab & auxiliairev(7) & participe.Text & "es" & vbCrLf
        End If

        Conjugaison.Text = phrase
        i = 1

        If derniereL <> "*" Then
            For ii = 0 To 5
                i = InStr(i + 1, Conjugaison.Text, auxiliaire(ii)) ' Rajout1 : (n +1, Expr...):
                longueur = auxiliaire(ii).Length
                Conjugaison.Select(i - 1, longueur)
                Conjugaison.SelectionColor = Color.Blue
            Next
        Else
            For ii = 0 To 7

                i = InStr(i + 1, Conjugaison.Text, auxiliairev(ii))
                longueur = auxiliairev(ii).Length
                Conjugaison.Select(i - 1, longueur)
                Conjugaison.SelectionColor = Color.Blue
            Next

        End If

    End Sub

    Private Sub FuturAnterieur_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FuturAnterieur.Click
        Dim auxiliairev() As String = {"serai ", "seras ", "sera ", "sera ", "serons ", "serez ", "seront ", "seront "} ' Particuliers verbes de mouvement préfixés
        ' The first person is "je" because "serai" begins with a consonant.
        Dim pronomv() As String = {"je " & vbTab & vbTab, "tu " & vbTab & vbTab, "il, on " & vbTab, "elle " & vbTab & vbTab, "nous " & vbTab, "vous " & vbTab, "ils " & vbTab & vbTab, "elles " & vbTab}

        Dim auxiliaire() As String = {"aurai ", "auras ", "aura ", "aurons ", "aurez ", "auront "}
        Dim pronom() As String = {"j' " & vbTab & vbTab, "tu " & vbTab & vbTab, "il, elle, on ", "nous " & vbTab, "vous " & vbTab, "ils, elles " & vbTab}

        Dim phrase As String
        Dim i, longueur, ii As Integer

        phrase = ""
        If derniereL <> "*" Then ' Si 2ème Gpe quelconque : PasseComp

            For i = 0 To 5 ' Tous les verbes simples : avoir ... chanter

                phrase = phrase & pronom(i) & vbTab & auxiliaire(i) & participe.Text & vbCrLf
            Next

        Else ' Si l'infinitif termine avec *

            For i = 0 To 2 ' 3 premières personnes solo
                phrase = phrase & pronomv(i) & vbTab & auxiliairev(i) & participe.Text & vbCrLf
            Next
            phrase = phrase & pronomv(3) & vbTab & auxiliairev(3) & participe.Text & "e" & vbCrLf

            For i = 4 To 6
                phrase = phrase & pronomv(i) & vbTab & auxiliairev(i) & participe.Text & "s" & vbCrLf
            Next

            phrase = phrase & pronomv(7) & vbTab & auxiliairev(7) & participe.Text & "es" & vbCrLf
        End If

        Conjugaison.Text = phrase
        i = 1

        If derniereL <> "*" Then
            For ii = 0 To 5
                i = InStr(i + 1, Conjugaison.Text, auxiliaire(ii)) ' Rajout1 : (n +1, Expr...):
                longueur = auxiliaire(ii).Length
                Conjugaison.Select(i - 1, longueur)
                Conjugaison.SelectionColor = Color.Blue
            Next
        Else
            For ii = 0 To 7

                i = InStr(i + 1, Conjugaison.Text, auxiliairev(ii))
                longueur = auxiliairev(ii).Length
                Conjugaison.Select(i - 1, longueur)
                Conjugaison.SelectionColor = Color.Blue
            Next

        End If
    End Sub

    ''' <summary>
    ''' This runs each time the form gains focus, so every return to the form derives all fields and
    ''' boxes again from the current AconjuguerG2. It must have run before any tense button uses
    ''' premiereL or derniereL.
    ''' </summary>
    Private Sub DeuxiemeGroupeN_Activated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Activated

        Dim infini As String
        infini = AconjuguerG2 ' car sinon bug : le "AconjuguerG1" est écrasé par la conjugaison et prend un nomfichier
        ' Reads the last character; an empty AconjuguerG2 makes Substring throw here.
        derniereL = infini.Substring(Len(infini) - 1, 1)

        If derniereL = "*" Then
            ' Drops the trailing "*" so the displayed infinitive, radical and participle are built
            ' without it. For example "partir*" becomes "partir".
            infinitif.Text = infini.Substring(0, Len(AconjuguerG2) - 1)
        Else
            infinitif.Text = infini
        End If

        ' Removes the last two letters, so "finir" gives "fin" and the participle becomes "fini".
        ' An infinitive shorter than two characters makes Substring throw.
        radical.Text = infinitif.Text.Substring(0, Len(infinitif.Text) - 2)
        participe.Text = radical.Text & "i"
        ' Stored for the first-person elision test in the simple tenses.
        premiereL = infinitif.Text.Substring(0, 1)

    End Sub

    Private Sub BtnSubjonctif_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSubjonctif.Click
        ' Shows the DeuxiemeGroupeNS form alongside this one.
        DeuxiemeGroupeNS.Show()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Closes DeuxiemeGroupeNS together with this form, so the two are dismissed as a pair.
        DeuxiemeGroupeNS.Close()
        Me.Close()
    End Sub
End Class
