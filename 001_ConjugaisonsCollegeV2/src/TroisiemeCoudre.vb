''' <summary>
''' A Windows form that conjugates a French verb whose infinitive loses its last three characters to
''' form the radical, as in "coudre" giving "cou" and the participle "cousu". Choosing a verb from
''' the list, or reactivating the form, fills infinitif, radical, participe and premiereL. Each
''' tense button rebuilds the whole Conjugaison box and then colours the endings red or the
''' auxiliaries blue. The verb is also stored in Aconjuguer, so the form shows the same verb again
''' when it regains focus. The subjunctive lives on the separate TroisiemeCoudreS form, which this
''' form opens and closes.
''' </summary>
Public Class TroisiemeCoudre
    ''' <summary>
    ''' First character of the infinitive, set whenever the verb changes; each tense checks it to
    ''' choose the elided "j'" for the first person.
    ''' </summary>
    Dim premiereL As String
    ''' <summary>
    ''' Holds six pronouns plus the elided "j'" at index 6; the tabs pad each pronoun so the verb
    ''' forms line up in one column.
    ''' </summary>
    Dim pronom() As String = {"je " & vbTab & vbTab, "tu " & vbTab & vbTab, "il, elle, on ", "nous " & vbTab, "vous " & vbTab, "ils, elles " & vbTab, "j' " & vbTab & vbTab}

    Private Sub present_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles present.Click
        Dim n As Integer
        ' The endings are padded with spaces to one width of 4, so the red highlight below can use
        ' a fixed offset on every line.
        Dim term() As String = {"ds  ", "ds  ", "d   ", "sons", "sez ", "sent"}
        Dim texte As String
        texte = ""
        n = 0

        Do
            ' Only a lowercase a, e, i, o, u or "é" triggers elision, and only on the first row (n
            ' = 0); an uppercase initial falls through to "je".
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And n = 0 Then
                texte = texte &
                pronom(6) & vbTab & radical.Text & term(n) & vbCrLf
            Else
                texte = texte &
                    pronom(n) & vbTab & radical.Text & term(n) & vbCrLf
            End If
            n = n + 1
        Loop While n <= 5
        Conjugaison.Text = texte
        Dim positionLigne As Integer
        positionLigne = 1
        ' Each pass finds the next line feed, starting one past the previous one, and colours the
        ' ending just before it; when InStr finds none it returns 0 and the loop ends.
        Do While positionLigne <> 0
            positionLigne = InStr(positionLigne + 1, Conjugaison.Text, vbLf, CompareMethod.Binary)
            If positionLigne = 0 Then Exit Do
            ' Subtracting 5, one more than the ending width of 4, turns InStr's 1-based position
            ' into the 0-based start that Select expects, so the whole padded ending turns red.
            Conjugaison.Select(positionLigne - 5, 4)
            Conjugaison.SelectionColor = System.Drawing.Color.Red
        Loop
    End Sub

    Private Sub imparfait_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imparfait.Click
        Dim n As Integer
        ' Padded to width 6, which matches the Select(positionLigne - 7, 6) below.
        Dim term() As String = {"sais  ", "sais  ", "sait  ", "sions ", "siez  ", "saient"}
        Dim texte As String
        texte = ""
        n = 0

        Do
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And n = 0 Then
                texte = texte &
                pronom(6) & vbTab & radical.Text & term(n) & vbCrLf
            Else
                texte = texte &
                    pronom(n) & vbTab & radical.Text & term(n) & vbCrLf
            End If
            n = n + 1
        Loop While n <= 5
        Conjugaison.Text = texte
        Dim positionLigne As Integer
        positionLigne = 1
        Do While positionLigne <> 0
            positionLigne = InStr(positionLigne + 1, Conjugaison.Text, vbLf, CompareMethod.Binary)
            If positionLigne = 0 Then Exit Do
            ' Offset 7 is again the width plus one.
            Conjugaison.Select(positionLigne - 7, 6)
            Conjugaison.SelectionColor = System.Drawing.Color.Red
        Loop
    End Sub

    Private Sub futur_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles futur.Click
        Dim n As Integer
        ' Padded to width 5 for the Select(positionLigne - 6, 5) below.
        Dim term() As String = {"drai ", "dras ", "dra  ", "drons", "drez ", "dront"}
        Dim texte As String
        texte = ""
        n = 0

        Do
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And n = 0 Then
                texte = texte &
                pronom(6) & vbTab & radical.Text & term(n) & vbCrLf
            Else
                texte = texte &
                    pronom(n) & vbTab & radical.Text & term(n) & vbCrLf
            End If
            n = n + 1
        Loop While n <= 5
        Conjugaison.Text = texte
        Dim positionLigne As Integer
        positionLigne = 1
        Do While positionLigne <> 0
            positionLigne = InStr(positionLigne + 1, Conjugaison.Text, vbLf, CompareMethod.Binary)
            If positionLigne = 0 Then Exit Do
            Conjugaison.Select(positionLigne - 6, 5)
            Conjugaison.SelectionColor = System.Drawing.Color.Red
        Loop

    End Sub

    Private Sub imperatif_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imperatif.Click
        Dim n As Integer
        ' The imperative has only three persons (tu, nous, vous) and no pronouns, so the loop
        ' stops at n = 2.
        Dim term() As String = {"ds  ", "sons", "sez "}
        Dim texte As String
        texte = ""
        n = 0


        ' With "cou", the three lines are "couds", "cousons" and "cousez".
        Do
            texte = texte &
                    radical.Text & term(n) & vbCrLf
            n = n + 1
        Loop While n <= 2

        Conjugaison.Text = texte
        Dim positionLigne As Integer
        positionLigne = 1
        Do While positionLigne <> 0
            positionLigne = InStr(positionLigne + 1, Conjugaison.Text, vbLf, CompareMethod.Binary)
            If positionLigne = 0 Then Exit Do
            ' Same width-4 endings as the present, so the offset is 5.
            Conjugaison.Select(positionLigne - 5, 4)
            Conjugaison.SelectionColor = System.Drawing.Color.Red
        Loop

    End Sub

    Private Sub PasseSimple_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseSimple.Click
        Dim n As Integer
        ' Padded to width 6; the endings are added to the full radical, giving "cousis" for "cou".
        Dim term() As String = {"sis   ", "sis   ", "sit   ", "sîmes ", "sîtes ", "sirent"}
        Dim texte As String
        Dim radical_I As String
        radical_I = radical.Text.Substring(0, Len(radical.Text) - 1)
        texte = ""
        n = 0

        Do
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And n = 0 Then
                texte = texte &
                pronom(6) & vbTab & radical.Text & term(n) & vbCrLf
            Else
                texte = texte &
                    pronom(n) & vbTab & radical.Text & term(n) & vbCrLf
            End If
            n = n + 1
        Loop While n <= 5
        Conjugaison.Text = texte
        Dim positionLigne As Integer
        positionLigne = 1
        Do While positionLigne <> 0
            positionLigne = InStr(positionLigne + 1, Conjugaison.Text, vbLf, CompareMethod.Binary)
            If positionLigne = 0 Then Exit Do
            ' Width 6, so the offset is 7.
            Conjugaison.Select(positionLigne - 7, 6)
            Conjugaison.SelectionColor = System.Drawing.Color.Red
        Loop
    End Sub

    Private Sub PasseCompose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseCompose.Click
        ' Each auxiliary form carries a trailing space that separates it from the participle and
        ' is included in the blue highlight.
        Dim auxi() As String = {"ai ", "as ", "a ", "avons ", "avez ", "ont "}
        Dim longueur, n, i As Integer
        Dim mot As String
        Dim conju() As String
        ' Compound tenses always start with "j'", because every auxiliary here begins with a
        ' vowel, so there is no check on premiereL.
        conju = New String() {"j' " & vbTab & vbTab, "tu " & vbTab & vbTab, "il, elle, on ", "nous " & vbTab, "vous " & vbTab, "ils, elles " & vbTab}

        mot = ""
        n = 0
        Do
            ' Each line is pronoun, tab, auxiliary and participle, for example "nous", tab, tab,
            ' "avons cousu".
            mot = mot & conju(n) & vbTab & auxi(n) & participe.Text & vbCrLf
            n = n + 1
        Loop While (n <= 5)

        Conjugaison.Text = mot
        i = 1
        n = 0
        Do
            ' The search starts just past the previous match, so each auxiliary is found in its
            ' own line, in order, and not in an earlier one.
            i = InStr(i + 1, Conjugaison.Text, auxi(n), CompareMethod.Binary)
            longueur = auxi(n).Length
            ' InStr is 1-based and Select is 0-based, hence i - 1.
            Conjugaison.Select(i - 1, longueur)
            Conjugaison.SelectionColor = System.Drawing.Color.Blue
            n = n + 1
        Loop While (n <= 5)
    End Sub

    Private Sub PlusParfait_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PlusParfait.Click
        ' Same build and highlight as the passé composé, with the imperfect of avoir.
        Dim auxi() As String = {"avais ", "avais ", "avait ", "avions ", "aviez ", "avaient "}
        Dim longueur, n, i As Integer
        Dim mot As String
        Dim conju() As String
        conju = New String() {"j' " & vbTab & vbTab, "tu " & vbTab & vbTab, "il, elle, on ", "nous " & vbTab, "vous " & vbTab, "ils, elles " & vbTab}

        mot = ""
        n = 0
        Do
            mot = mot & conju(n) & vbTab & auxi(n) & participe.Text & vbCrLf
            n = n + 1
        Loop While (n <= 5)
        Conjugaison.Text = mot
        i = 1
        n = 0
        Do
            i = InStr(i + 1, Conjugaison.Text, auxi(n), CompareMethod.Binary)
            longueur = auxi(n).Length
            Conjugaison.Select(i - 1, longueur)
            Conjugaison.SelectionColor = System.Drawing.Color.Blue
            n = n + 1
        Loop While (n <= 5)
    End Sub

    Private Sub PasseAnterieur_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseAnterieur.Click
        ' Same pattern, with the simple past of avoir.
        Dim auxi() As String = {"eus ", "eus ", "eut ", "eûmes ", "eûtes ", "eurent "}
        Dim longueur, n, i As Integer
        Dim mot As String
        Dim conju() As String
        conju = New String() {"j' " & vbTab & vbTab, "tu " & vbTab & vbTab, "il, elle, on ", "nous " & vbTab, "vous " & vbTab, "ils, elles " & vbTab}

        mot = ""
        n = 0
        Do
            mot = mot & conju(n) & vbTab & auxi(n) & participe.Text & vbCrLf
            n = n + 1
        Loop While (n <= 5)
        Conjugaison.Text = mot
        i = 1
        n = 0
        Do
            i = InStr(i + 1, Conjugaison.Text, auxi(n), CompareMethod.Binary)
            longueur = auxi(n).Length
            Conjugaison.Select(i - 1, longueur)
            Conjugaison.SelectionColor = System.Drawing.Color.Blue
            n = n + 1
        Loop While (n <= 5)
    End Sub

    Private Sub FuturAnterieur_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FuturAnterieur.Click
        ' Same pattern, with the future of avoir.
        Dim auxi() As String = {"aurai ", "auras ", "aura ", "aurons ", "aurez ", "auront "}
        Dim longueur, n, i As Integer
        Dim mot As String
        Dim conju() As String
        conju = New String() {"j' " & vbTab & vbTab, "tu " & vbTab & vbTab, "il, elle, on ", "nous " & vbTab, "vous " & vbTab, "ils, elles " & vbTab}

        mot = ""
        n = 0
        Do
            mot = mot & conju(n) & vbTab & auxi(n) & participe.Text & vbCrLf
            n = n + 1
        Loop While (n <= 5)
        Conjugaison.Text = mot
        i = 1
        n = 0
        Do
            i = InStr(i + 1, Conjugaison.Text, auxi(n), CompareMethod.Binary)
            longueur = auxi(n).Length
            Conjugaison.Select(i - 1, longueur)
            Conjugaison.SelectionColor = System.Drawing.Color.Blue
            n = n + 1
        Loop While (n <= 5)
    End Sub

    Private Sub Verbes_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Verbes.SelectedIndexChanged
        ' Needs an infinitive of at least three characters, or Substring throws on a negative
        ' length.
        infinitif.Text = Verbes.SelectedItem.ToString
        ' Storing the verb lets the Activated handler rebuild the same fields when the user comes
        ' back to this form.
        Aconjuguer = infinitif.Text
        ' Dropping the last three characters gives the radical that every simple tense builds on.
        radical.Text = infinitif.Text.Substring(0, Len(infinitif.Text) - 3)
        ' The participle is the radical plus "su", so "cou" gives "cousu".
        participe.Text = radical.Text & "su"
        premiereL = infinitif.Text.Substring(0, 1)
    End Sub

    Private Sub TroisiemeCoudre_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' Repeats the derivation from the selection handler, starting from the stored verb; an
        ' empty Aconjuguer makes Substring throw.
        infinitif.Text = Aconjuguer
        radical.Text = infinitif.Text.Substring(0, Len(infinitif.Text) - 3)
        participe.Text = radical.Text & "su"
        premiereL = infinitif.Text.Substring(0, 1)
    End Sub


    Private Sub BtnSubjonctif_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSubjonctif.Click
        ' Opens the default instance of the subjunctive form, which uses its own fields.
        My.Forms.TroisiemeCoudreS.Show()
    End Sub

    Private Sub Button1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Closes the subjunctive form first so it does not stay open after this form closes.
        My.Forms.TroisiemeCoudreS.Close()
        Me.Close()
    End Sub
End Class
