''' <summary>
''' Shows French first-group verb conjugations in a rich text box, one tense per button, for verbs
''' whose stem vowel can turn into è. The Activated handler reads the verb from AconjuguerG1, strips
''' a trailing * that marks a pronominal verb, and fills the shared fields and the infinitif,
''' radical and participe boxes. Every tense handler reads that state, so the rebuild must have run
''' first. Simple tenses join a pronoun, a stem and a padded ending on each line, then color each
''' ending red by counting back from the line breaks. Compound tenses use être forms with agreement
''' for starred verbs and avoir forms otherwise, then color each auxiliary blue.
''' </summary>
Public Class PremierGroupeEEer
    ''' <summary>
    ''' True when the stem's last e is second from the end (pes, men). It then switches the future
    ''' to the è stem and makes radi1 take radi2.
    ''' </summary>
    Dim peser As Boolean ' pour savoir s'il faut mettre è dans les formes faibles pas réflexif
    ''' <summary>
    ''' radi1 is the stem used for the persons that take è, and radi2 is the stem with its last e
    ''' turned into è. premiereL, the infinitive's first letter, decides the j' elision.
    ''' </summary>
    Dim radi1, radi2, premiereL, derniereL As String ' derniereL comporte * si pronominal
    ''' <summary>
    ''' Indexes 0 to 5 are the six persons, and index 6 replaces index 0 before a vowel. Tabs pad
    ''' the short pronouns so the stems line up in one column.
    ''' </summary>
    Dim pronom() As String = {"je " & ChrW(9) & ChrW(9), "tu " & ChrW(9) & ChrW(9), "il, elle, on ", "nous " & ChrW(9), "vous " & ChrW(9), "ils, elles " & ChrW(9), "j' " & ChrW(9) & ChrW(9)}


    Private Sub present_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles present.Click
        Dim terminaisons() As String = {"e  ", "es ", "e  ", "ons", "ez ", "ent"}
        Dim i As Integer
        Dim bout As String = ""

        For i = 0 To 2
            ' Only a, e, i, o, u and é trigger the elision; any other first letter, h included,
            ' keeps je.
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And i = 0 Then 'liaison donc j' devient ,
                bout = bout & pronom(6) & ChrW(9) & radi1 & terminaisons(i) & vbCrLf
            Else
                bout = bout & pronom(i) & ChrW(9) & radi1 & terminaisons(i) & vbCrLf
            End If
        Next

        ' nous and vous keep the unchanged radical (nous pesons, nous cédons). ils switches back
        ' to radi1, giving ils pèsent and ils cèdent.
        For i = 3 To 5
            Dim j As Integer = i
            If j <> 5 Then ' pas à la troisième du pluriel
                bout = bout & pronom(i) & ChrW(9) & radical.Text & terminaisons(i) & vbCrLf
            Else 'à la troisième du pluriel peser change E par È
                bout = bout & pronom(i) & ChrW(9) & radi1 & terminaisons(i) & vbCrLf
            End If
        Next
        Conjugaison.Text = bout

        Dim pos As Integer = 1
        While pos <> 0 'Passe 3 lettres en rouge
            ' Each ending is padded to three characters and sits just before the line break. InStr
            ' gives the 1-based position of that break, and starting the search at pos+1 skips the
            ' break already found. InStr returns 0 once the last line is passed.
            pos = InStr(pos + 1, Conjugaison.Text, vbLf)
            If pos = 0 Then
                Exit While
            Else
                ' This offset assumes the box holds each vbCrLf as a single vbLf. In that case the
                ' ending occupies the three 0-based characters starting at pos-4; a two-character
                ' break would shift the red span by one.
                Conjugaison.Select(pos - 4, 3)
                Conjugaison.SelectionColor = Color.Red
            End If
        End While
    End Sub

    Private Sub imparfait_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imparfait.Click
        Dim terminaisons() As String = {"ais  ", "ais  ", "ait  ", "ions ", "iez  ", "aient"}
        Dim i As Integer
        Dim bout As String = ""

        ' Every person uses the unchanged radical, so no è appears: je pesais, nous cédions.
        For i = 0 To 5
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And i = 0 Then 'liaison donc j' devient ,
                bout = bout & pronom(6) & ChrW(9) & radical.Text & terminaisons(i) & vbCrLf
            Else
                bout = bout & pronom(i) & ChrW(9) & radical.Text & terminaisons(i) & vbCrLf
            End If
        Next
        Conjugaison.Text = bout

        Dim pos As Integer = 1
        While pos <> 0 'Passe 5 lettres en rouge
            pos = InStr(pos + 1, Conjugaison.Text, vbLf)
            If pos = 0 Then
                Exit While
            Else
                ' The endings are padded to five characters, so the window is pos-6 with length 5.
                ' Unpadded endings would push the red highlight onto the stem.
                Conjugaison.Select(pos - 6, 5)
                Conjugaison.SelectionColor = Color.Red
            End If
        End While
    End Sub

    Private Sub futur_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles futur.Click
        Dim terminaisons() As String = {"erai ", "eras ", "era  ", "erons", "erez ", "eront"}
        Dim i As Integer
        Dim bout As String = ""

        For i = 0 To 5
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And i = 0 Then 'liaison donc j' devient ,
                ' peser picks the stem for all six persons. pès gives je pèserai, while céder,
                ' with peser False, keeps céd and gives je céderai. The endings carry the er of
                ' the infinitive.
                If peser = True Then
                    bout = bout & pronom(6) & ChrW(9) & radi1 & terminaisons(i) & vbCrLf
                Else
                    bout = bout & pronom(6) & ChrW(9) & radical.Text & terminaisons(i) & vbCrLf
                End If
            Else
                If peser = True Then
                    bout = bout & pronom(i) & ChrW(9) & radi1 & terminaisons(i) & vbCrLf
                Else
                    bout = bout & pronom(i) & ChrW(9) & radical.Text & terminaisons(i) & vbCrLf
                End If
            End If
        Next
        Conjugaison.Text = bout

        Dim pos As Integer = 1
        While pos <> 0 'Passe 5 lettres en rouge
            pos = InStr(pos + 1, Conjugaison.Text, vbLf)
            If pos = 0 Then
                Exit While
            Else
                Conjugaison.Select(pos - 6, 5)
                Conjugaison.SelectionColor = Color.Red
            End If
        End While
    End Sub

    Private Sub imperatif_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imperatif.Click
        Dim terminaisons() As String = {"e  ", "ons", "ez "}
        Dim i As Integer
        Dim bout As String = ""

        ' No pronouns here. The tu form takes radi1 (pèse, cède), while nous and vous take the
        ' radical (pesons, pesez).
        For i = 0 To 2
            If i = 0 Then
                bout = bout & radi1 & terminaisons(i) & vbCrLf
            Else
                bout = bout & radical.Text & terminaisons(i) & vbCrLf
            End If
        Next
        Conjugaison.Text = bout

        Dim pos As Integer = 1
        While pos <> 0 'Passe 3 lettres en rouge
            pos = InStr(pos + 1, Conjugaison.Text, vbLf)
            If pos = 0 Then
                Exit While
            Else
                ' Uses the same three-character window as the present, since these endings share
                ' its padding.
                Conjugaison.Select(pos - 4, 3)
                Conjugaison.SelectionColor = Color.Red
            End If
        End While
    End Sub

    Private Sub PasseSimple_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseSimple.Click
        Dim terminaisons() As String = {"ai   ", "as   ", "a    ", "âmes ", "âtes ", "èrent"}
        Dim i As Integer
        Dim bout As String = ""

        ' The unchanged radical is used throughout (je pesai, ils pesèrent); the è in èrent comes
        ' from the ending, not the stem.
        For i = 0 To 5
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And i = 0 Then 'liaison donc j' devient ,
                bout = bout & pronom(6) & ChrW(9) & radical.Text & terminaisons(i) & vbCrLf
            Else
                bout = bout & pronom(i) & ChrW(9) & radical.Text & terminaisons(i) & vbCrLf
            End If
        Next
        Conjugaison.Text = bout

        Dim pos As Integer = 1
        While pos <> 0 'Passe 5 lettres en rouge
            pos = InStr(pos + 1, Conjugaison.Text, vbLf)
            If pos = 0 Then
                Exit While
            Else
                Conjugaison.Select(pos - 6, 5)
                Conjugaison.SelectionColor = Color.Red
            End If
        End While
    End Sub

    Private Sub PasseCompose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseCompose.Click
        ' The starred branch has eight rows, splitting il, on from elle and ils from elles so each
        ' can carry its own agreement. The avoir branch has six rows and always starts with j',
        ' because ai begins with a vowel.
        Dim terminaisonsReflechi() As String = {"suis ", "es ", "est ", "est ", "sommes ", "êtes ", "sont ", "sont "}
        Dim prReflechi() As String = {"je " & ChrW(9) & ChrW(9), "tu " & ChrW(9) & ChrW(9), "il, on " & ChrW(9), "elle " & ChrW(9) & ChrW(9), "nous " & ChrW(9), "vous " & ChrW(9), "ils " & ChrW(9) & ChrW(9), "elles " & ChrW(9)}
        Dim terminaisonsNonReflechi() As String = {"ai ", "as ", "a ", "avons ", "avez ", "ont "}
        Dim prNonReflechi() As String = {"j' " & ChrW(9) & ChrW(9), "tu " & ChrW(9) & ChrW(9), "il, elle, on ", "nous " & ChrW(9), "vous " & ChrW(9), "ils, elles " & ChrW(9)}
        Dim bout As String = ""
        Dim i As Integer
        ' derniereL is * only when AconjuguerG1 ended with it, and that selects être with
        ' agreement.
        If derniereL = "*" Then
            For i = 0 To 2
                bout = bout & prReflechi(i) & ChrW(9) & terminaisonsReflechi(i) & participe.Text & vbCrLf
            Next
            ' elle adds e to the participle (pesée); nous, vous and ils add s; elles adds es.
            bout = bout & prReflechi(3) & ChrW(9) & terminaisonsReflechi(3) & participe.Text & "e" & vbCrLf

            For i = 4 To 6
                bout = bout & prReflechi(i) & ChrW(9) & terminaisonsReflechi(i) & participe.Text & "s" & vbCrLf
            Next
            bout = bout & prReflechi(7) & ChrW(9) & terminaisonsReflechi(7) & participe.Text & "es" & vbCrLf
        Else
            For i = 0 To 5
                bout = bout & prNonReflechi(i) & ChrW(9) & terminaisonsNonReflechi(i) & participe.Text & vbCrLf
            Next
        End If
        Conjugaison.Text = bout

        Dim pos As Integer = 1
        Dim lg As Integer
        ' Rows are colored in order. Each InStr starts one past the previous match, so the
        ' repeated est and sont land on successive rows instead of both hitting the first.
        For i = 0 To If(derniereL = "*", 7, 5)
            If derniereL <> "*" Then
                pos = InStr(pos + 1, Conjugaison.Text, terminaisonsNonReflechi(i))
                lg = terminaisonsNonReflechi(i).Length
            Else
                pos = InStr(pos + 1, Conjugaison.Text, terminaisonsReflechi(i))
                lg = terminaisonsReflechi(i).Length
            End If
            ' pos-1 turns InStr's 1-based result into Select's 0-based start. lg counts the
            ' auxiliary's trailing space, so that space is included in the blue span.
            Conjugaison.Select(pos - 1, lg)
            Conjugaison.SelectionColor = Color.Blue
        Next

    End Sub

    Private Sub PlusParfait_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PlusParfait.Click
        Dim terminaisonsReflechi() As String = {"étais ", "étais ", "était ", "était ", "étions ", "étiez ", "étaient ", "étaient "}
        ' Both pronoun lists start with j', because étais and avais both begin with a vowel.
        Dim prReflechi() As String = {"j' " & ChrW(9) & ChrW(9), "tu " & ChrW(9) & ChrW(9), "il, on " & ChrW(9), "elle " & ChrW(9) & ChrW(9), "nous " & ChrW(9), "vous " & ChrW(9), "ils " & ChrW(9) & ChrW(9), "elles " & ChrW(9)}
        Dim terminaisonsNonReflechi() As String = {"avais ", "avais ", "avait ", "avions ", "aviez ", "avaient "}
        Dim prNonReflechi() As String = {"j' " & ChrW(9) & ChrW(9), "tu " & ChrW(9) & ChrW(9), "il, elle, on ", "nous " & ChrW(9), "vous " & ChrW(9), "ils, elles " & ChrW(9)}
        Dim bout As String = ""
        Dim i As Integer
        ' Same row layout and agreement as the passé composé; only the auxiliaries change.
        If derniereL = "*" Then
            For i = 0 To 2
                bout = bout & prReflechi(i) & ChrW(9) & terminaisonsReflechi(i) & participe.Text & vbCrLf
            Next
            bout = bout & prReflechi(3) & ChrW(9) & terminaisonsReflechi(3) & participe.Text & "e" & vbCrLf

            For i = 4 To 6
                bout = bout & prReflechi(i) & ChrW(9) & terminaisonsReflechi(i) & participe.Text & "s" & vbCrLf
            Next
            bout = bout & prReflechi(7) & ChrW(9) & terminaisonsReflechi(7) & participe.Text & "es" & vbCrLf
        Else
            For i = 0 To 5
                bout = bout & prNonReflechi(i) & ChrW(9) & terminaisonsNonReflechi(i) & participe.Text & vbCrLf
            Next
        End If
        Conjugaison.Text = bout

        Dim pos As Integer = 1
        Dim lg As Integer
        ' The blue auxiliaries are found the same way as in the passé composé, one InStr per row.
        For i = 0 To If(derniereL = "*", 7, 5)
            If derniereL <> "*" Then
                pos = InStr(pos + 1, Conjugaison.Text, terminaisonsNonReflechi(i))
                lg = terminaisonsNonReflechi(i).Length
            Else
                pos = InStr(pos + 1, Conjugaison.Text, terminaisonsReflechi(i))
                lg = terminaisonsReflechi(i).Length
            End If
            Conjugaison.Select(pos - 1, lg)
            Conjugaison.SelectionColor = Color.Blue
        Next

    End Sub

    Private Sub PasseAnterieur_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseAnterieur.Click
        ' The first three être forms carry a second space, and lg counts it, so the blue span
        ' covers both spaces.
        Dim terminaisonsReflechi() As String = {"fus  ", "fus  ", "fut  ", "fut  ", "fûmes ", "fûtes ", "furent ", "furent "}
        Dim prReflechi() As String = {"je " & ChrW(9) & ChrW(9), "tu " & ChrW(9) & ChrW(9), "il, on " & ChrW(9), "elle " & ChrW(9) & ChrW(9), "nous " & ChrW(9), "vous " & ChrW(9), "ils " & ChrW(9) & ChrW(9), "elles " & ChrW(9)}
        Dim terminaisonsNonReflechi() As String = {"eus ", "eus ", "eut ", "eûmes ", "eûtes ", "eurent "}
        ' The être rows use je before fus, and the avoir rows use j' before eus.
        Dim prNonReflechi() As String = {"j' " & ChrW(9) & ChrW(9), "tu " & ChrW(9) & ChrW(9), "il, elle, on ", "nous " & ChrW(9), "vous " & ChrW(9), "ils, elles " & ChrW(9)}
        Dim bout As String = ""
        Dim i As Integer
        If derniereL = "*" Then
            For i = 0 To 2
                bout = bout & prReflechi(i) & ChrW(9) & terminaisonsReflechi(i) & participe.Text & vbCrLf
            Next
            bout = bout & prReflechi(3) & ChrW(9) & terminaisonsReflechi(3) & participe.Text & "e" & vbCrLf

            For i = 4 To 6
                bout = bout & prReflechi(i) & ChrW(9) & terminaisonsReflechi(i) & participe.Text & "s" & vbCrLf
            Next
            bout = bout & prReflechi(7) & ChrW(9) & terminaisonsReflechi(7) & participe.Text & "es" & vbCrLf
        Else
            For i = 0 To 5
                bout = bout & prNonReflechi(i) & ChrW(9) & terminaisonsNonReflechi(i) & participe.Text & vbCrLf
            Next
        End If
        Conjugaison.Text = bout

        Dim pos As Integer = 1
        Dim lg As Integer
        For i = 0 To If(derniereL = "*", 7, 5)
            If derniereL <> "*" Then
                pos = InStr(pos + 1, Conjugaison.Text, terminaisonsNonReflechi(i))
                lg = terminaisonsNonReflechi(i).Length
            Else
                pos = InStr(pos + 1, Conjugaison.Text, terminaisonsReflechi(i))
                lg = terminaisonsReflechi(i).Length
            End If
            Conjugaison.Select(pos - 1, lg)
            Conjugaison.SelectionColor = Color.Blue
        Next

    End Sub

    Private Sub FuturAnterieur_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FuturAnterieur.Click
        Dim terminaisonsReflechi() As String = {"serai ", "seras ", "sera ", "sera ", "serons ", "serez ", "seront ", "seront "}
        ' The être rows use je before serai, and the avoir rows use j' before aurai, matching the
        ' first letter of each auxiliary.
        Dim prReflechi() As String = {"je " & ChrW(9) & ChrW(9), "tu " & ChrW(9) & ChrW(9), "il, on " & ChrW(9), "elle " & ChrW(9) & ChrW(9), "nous " & ChrW(9), "vous " & ChrW(9), "ils " & ChrW(9) & ChrW(9), "elles " & ChrW(9)}
        Dim terminaisonsNonReflechi() As String = {"aurai ", "auras ", "aura ", "aurons ", "aurez ", "auront "}
        Dim prNonReflechi() As String = {"j' " & ChrW(9) & ChrW(9), "tu " & ChrW(9) & ChrW(9), "il, elle, on ", "nous " & ChrW(9), "vous " & ChrW(9), "ils, elles " & ChrW(9)}
        Dim bout As String = ""
        Dim i As Integer
        If derniereL = "*" Then
            For i = 0 To 2
                bout = bout & prReflechi(i) & ChrW(9) & terminaisonsReflechi(i) & participe.Text & vbCrLf
            Next
            bout = bout & prReflechi(3) & ChrW(9) & terminaisonsReflechi(3) & participe.Text & "e" & vbCrLf

            For i = 4 To 6
                bout = bout & prReflechi(i) & ChrW(9) & terminaisonsReflechi(i) & participe.Text & "s" & vbCrLf
            Next
            bout = bout & prReflechi(7) & ChrW(9) & terminaisonsReflechi(7) & participe.Text & "es" & vbCrLf
        Else
            For i = 0 To 5
                bout = bout & prNonReflechi(i) & ChrW(9) & terminaisonsNonReflechi(i) & participe.Text & vbCrLf
            Next
        End If
        Conjugaison.Text = bout

        Dim pos As Integer = 1
        Dim lg As Integer
        ' The colored rows follow the same in-order search as the other compound tenses.
        For i = 0 To If(derniereL = "*", 7, 5)
            If derniereL <> "*" Then
                pos = InStr(pos + 1, Conjugaison.Text, terminaisonsNonReflechi(i))
                lg = terminaisonsNonReflechi(i).Length
            Else
                pos = InStr(pos + 1, Conjugaison.Text, terminaisonsReflechi(i))
                lg = terminaisonsReflechi(i).Length
            End If
            Conjugaison.Select(pos - 1, lg)
            Conjugaison.SelectionColor = Color.Blue
        Next

    End Sub

    Private Sub PremierGroupeEEer_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated

        ' Runs each time the form is activated and rebuilds all the shared state from
        ' AconjuguerG1. It needs an infinitive of at least three letters, optionally followed by
        ' *.
        Dim bout As String = AconjuguerG1

        ' For a pronominal verb the last character is *. It is cut off before the infinitive is
        ' shown and kept in derniereL for the compound tenses.
        derniereL = bout.Substring(Len(bout) - 1, 1)
        If derniereL = "*" Then
            infinitif.Text = bout.Substring(0, Len(AconjuguerG1) - 1)
        Else
            infinitif.Text = bout
        End If
        ' Dropping the last two letters gives the stem, so peser gives pes and the participle
        ' pesé.
        radical.Text = infinitif.Text.Substring(0, Len(infinitif.Text) - 2)
        participe.Text = radical.Text & "é"
        premiereL = infinitif.Text.Substring(0, 1)
        Dim i As Integer = radical.Text.LastIndexOf("é") 'trouve la position du é
        Dim derniereLR As String = radical.Text.Substring(radical.Text.Length - 1)
        ' An é second from the end (céd, protég) becomes è, giving cèd and protèg. An é third from
        ' the end also becomes è unless the stem ends in i: séch gives sèch and célébr gives
        ' célèbr, while apprécier keeps appréci.
        If i = radical.Text.Length - 2 Or (i = radical.Text.Length - 3 And derniereLR <> "i") Then ' 3éch 4èch 4églis 4égliz le é est en seconde ou troisième lettre à partir du bout
            radi1 = radical.Text.Substring(0, i) & "è" & radical.Text.Substring(i + 1)
        Else
            radi1 = radical.Text
        End If

        'pour conjugaison non pronominale avec e(l)-er devient è(l).er'
        i = radical.Text.LastIndexOf("e") 'trouve la position du e
        ' Only an e second from the end counts: pes gives pès and men gives mèn, and peser is set.
        ' An e anywhere else leaves radi2 equal to the radical.
        If i = radical.Text.Length - 2 Then
            radi2 = radical.Text.Substring(0, i) & "è" & radical.Text.Substring(i + 1)
            peser = True
        Else
            peser = False
            radi2 = radical.Text
        End If
        ' For these verbs radi2 replaces radi1, so the present, imperative and future all use the
        ' è stem.
        If peser = True Then
            radi1 = radi2
        End If

    End Sub

    Private Sub Verbes_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Verbes.SelectedIndexChanged
        ' infinitif, radical, participe, premiereL and radi1 are refreshed here. derniereL,
        ' peser and radi2 are refreshed by the Activated rebuild called at the end.
        infinitif.Text = Verbes.SelectedItem.ToString().Trim(" "c)
        ' AconjuguerG1 must be written before the Activated call below, or that rebuild would read
        ' the previous verb.
        AconjuguerG1 = infinitif.Text

        radical.Text = infinitif.Text.Substring(0, Len(infinitif.Text) - 2)
        participe.Text = radical.Text & "é"
        premiereL = infinitif.Text.Substring(0, 1)
        Dim i As Integer = radical.Text.LastIndexOf("é") 'trouve la position du é
        Dim derniereLR As String = radical.Text.Substring(radical.Text.Length - 1)
        If i = radical.Text.Length - 2 Or (i = radical.Text.Length - 3 And derniereLR <> "i") Then ' 3éch 4églis 4église le é est en seconde ou troisième lettre à partir du bout
            radi1 = radical.Text.Substring(0, i) & "è" & radical.Text.Substring(i + 1)
        Else
            radi1 = radical.Text
        End If
        PremierGroupeEEer_Activated(sender, e)
    End Sub
    Private Sub BtnSubjonctif_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSubjonctif.Click
        ' Shows the default instance of PremierGroupeEEerS.
        PremierGroupeEEerS.Show()
    End Sub

    ''' <summary>
    ''' Nothing is set here; the shared fields are filled by the Activated handler.
    ''' </summary>
    Private Sub PremierGroupeEEer_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

    End Sub
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Closes the PremierGroupeEEerS default instance together with this form.
        PremierGroupeEEerS.Close()
        Me.Close()
    End Sub
End Class
