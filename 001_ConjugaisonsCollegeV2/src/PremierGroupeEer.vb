Public Class PremierGroupeEer
    ''' <summary>
    ''' True when the radical has an "e" one letter before its end. radi1 is then used in every
    ''' person of the futur.
    ''' </summary>
    Dim peser As Boolean
    Dim radi1, radi2, premiereL, derniereL As String 'derniereL et premiereL permettent de vérifier s'il y a un point devant l'infinitif du verbe ainsi que l'orthographe du verbe
    ''' <summary>
    ''' Tabs pad each pronoun so that the verb column lines up, and "il, elle, on " is long enough
    ''' to need none. Index 6 holds the elided "j' ".
    ''' </summary>
    Dim pronom() As String = {"je " & vbTab & vbTab, "tu " & vbTab & vbTab, "il, elle, on ", "nous " & vbTab, "vous " & vbTab, "ils, elles " & vbTab, "j' " & vbTab & vbTab}

    '************** CONJUGAISON AU PRESENT ***************
    Private Sub present_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles present.Click
        Dim i As Integer
        ' Endings are padded with spaces to three characters so that the colouring loop can select
        ' a fixed width before each line break.
        Dim terminaison() As String = {"e  ", "es ", "e  ", "ons", "ez ", "ent"}
        Dim Chaine As String = ""
        For i = 0 To 2
            ' The elided "j' " (pronom(6)) replaces "je " only in the first person and only when
            ' the infinitive starts with a, e, i, o, u or é. The comparison is case-sensitive.
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And i = 0 Then
                Chaine = Chaine + pronom(6) + vbTab + radi1 + terminaison(i) + vbCrLf
                Continue For
            Else
                Chaine = Chaine + pronom(i) + vbTab + radi1 + terminaison(i) + vbCrLf
            End If
        Next
        ' ils uses radi1 like the singular ("ils lèvent"), while nous and vous keep the radical
        ' ("nous levons", "vous levez").
        For i = 3 To 5                     '3=ons, 4=ez , 5=ent
            If i = 5 Then                  'quand pronom est "ils, elles" on prend la graphie du radical qui contient les é soulignés à l'infinitif 
                Chaine = Chaine + pronom(i) + vbTab + radi1 + terminaison(i) + vbCrLf
            Else
                Chaine = Chaine + pronom(i) + vbTab + radical.Text + terminaison(i) + vbCrLf
            End If
        Next
        Conjugaison.Text = Chaine    'affichage de la chaine sur l'interface
        'Passage en rouge des é 
        i = 1
        ' Each pass finds the next line break with InStr, which is 1-based, and selects the three
        ' characters just before it, which are the padded ending. The offsets rely on every ending
        ' being exactly three characters and on each line break counting as one character in the
        ' box's text. For example, if the break after "levons" is at position p, Select(p - 4, 3)
        ' covers "ons".
        While (i <> 0)
            i = InStr(i + 1, Conjugaison.Text, vbLf)
            If i = 0 Then Exit While
            Conjugaison.Select((i - 4), 3) 'Les terminaisons à l'indicatif en -é sont : -ez, -er, -ées pour les participes passés ; donc i sert à repérer 'é' 
            Conjugaison.SelectionColor = Color.Red
        End While
    End Sub

    '************** CONJUGAISON A L'IMPARFAIT ***************
    Private Sub imparfait_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imparfait.Click
        Dim i As Integer
        ' Every ending is padded to five characters, the width that Select(i - 6, 5) colours
        ' below.
        Dim terminaison() As String = {"ais  ", "ais  ", "ait  ", "ions ", "iez  ", "aient"}
        Dim Chaine As String = ""
        For i = 0 To 5                     '0=ais, 1=ais, 2=ait, 3=ions, 4=iez , 5=aient
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And i = 0 Then
                ' The imparfait uses the plain radical in every person: "je levais", "nous
                ' levions".
                Chaine = Chaine + pronom(6) + vbTab + radical.Text + terminaison(i) + vbCrLf
                Continue For
            Else
                Chaine = Chaine + pronom(i) + vbTab + radical.Text + terminaison(i) + vbCrLf
            End If
        Next
        Conjugaison.Text = Chaine
        'Passage en rouge des é 
        i = 1
        While (i <> 0)
            i = InStr(i + 1, Conjugaison.Text, vbLf)
            If i = 0 Then Exit While
            Conjugaison.Select(i - 6, 5)    'Les terminaisons à l'imparfait en -é sont : -ions, -iez, -er, -ées, pour les participes passés ; donc i sert à repérer 'é' 
            Conjugaison.SelectionColor = Color.Red
        End While
    End Sub

    '************** CONJUGAISON AU FUTUR SIMPLE ***************
    Private Sub futur_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles futur.Click
        Dim i As Integer
        ' Padded to five characters to match Select(i - 6, 5) below.
        Dim terminaison() As String = {"erai ", "eras ", "era  ", "erons", "erez ", "eront"}
        Dim Chaine As String = ""
        For i = 0 To 5                     '0=erai, 1=eras, 2=era, 3=erons, 4=erez, 5=eront
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And i = 0 Then
                ' For an e.er verb, radi1 is used in every person because the è stays before the
                ' mute e of the ending: "je lèverai", "nous lèverons". Otherwise the radical is
                ' used throughout.
                If peser = True Then      ' Conjugaison de peser ==> je pèserai, mais nous pèserons 
                    Chaine = Chaine + pronom(6) + vbTab + radi1 + terminaison(i) + vbCrLf
                Else
                    Chaine = Chaine + pronom(6) + vbTab + radical.Text + terminaison(i) + vbCrLf
                End If
            Else
                If peser = True Then
                    Chaine = Chaine + pronom(i) + vbTab + radi1 + terminaison(i) + vbCrLf
                Else
                    Chaine = Chaine + pronom(i) + vbTab + radical.Text + terminaison(i) + vbCrLf
                End If
            End If
        Next
        Conjugaison.Text = Chaine
        'Passage en rouge des é 
        i = 1
        While (i <> 0)
            i = InStr(i + 1, Conjugaison.Text, vbLf)
            If i = 0 Then Exit While
            Conjugaison.Select(i - 6, 5)    'Les terminaisons au futur en -é sont : -ons, -ez, -er, -ées, pour les participes passés ; donc i sert à repérer 'é' 
            Conjugaison.SelectionColor = Color.Red
        End While
    End Sub

    '************** CONJUGAISON A L'IMPERATIF ***************
    Private Sub imperatif_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imperatif.Click
        Dim i As Integer
        ' No pronouns here, so each line is only the stem plus a three-character ending.
        Dim terminaison() As String = {"e  ", "ons", "ez "}
        Dim Chaine As String = ""
        For i = 0 To 2
            If i = 0 Then
                ' Only the singular takes radi1: "lève", "levons", "levez".
                Chaine = Chaine + radi1 + terminaison(i) + vbCrLf
            Else
                Chaine = Chaine + radical.Text + terminaison(i) + vbCrLf
            End If
        Next
        Conjugaison.Text = Chaine
        'Passage en rouge des é 
        i = 1
        While (i <> 0)
            i = InStr(i + 1, Conjugaison.Text, vbLf)
            If i = 0 Then Exit While
            Conjugaison.Select((i - 4), 3)     'la terminaison -ez des verbes en -é.er répond à i-2 et à i-1
            Conjugaison.SelectionColor = Color.Red
        End While
    End Sub

    '************** CONJUGAISON PASSE SIMPLE ***************
    Private Sub PasseSimple_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseSimple.Click
        Dim i As Integer
        ' Padded to five characters to match Select(i - 6, 5) below.
        Dim terminaison() As String = {"ai   ", "as   ", "a    ", "âmes ", "âtes ", "èrent"}
        Dim Chaine As String = ""
        For i = 0 To 5
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And i = 0 Then
                ' The passé simple uses the plain radical in every person. "èrent" already carries
                ' its own è.
                Chaine = Chaine + pronom(6) + vbTab + radical.Text + terminaison(i) + vbCrLf
                Continue For
            Else
                Chaine = Chaine + pronom(i) + vbTab + radical.Text + terminaison(i) + vbCrLf
            End If
        Next
        Conjugaison.Text = Chaine
        'Passage en rouge des é 
        i = 1
        While (i <> 0)
            i = InStr(i + 1, Conjugaison.Text, vbLf)
            If i = 0 Then Exit While
            Conjugaison.Select(i - 6, 5)     'Les terminaisons au passé simple en -é sont : -âtes, -âmes, -er, -ées, pour les participes passés ; donc i sert à repérer 'é' 
            Conjugaison.SelectionColor = Color.Red
        End While
    End Sub

    '************** CONJUGAISON AU PASSE COMPOSE ***************
    Private Sub PasseCompose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseCompose.Click
        Dim i, j As Integer
        Dim Slongueur As Integer
        Dim Spronom(7) As String
        Dim Chaine As String
        Spronom = {"suis ", "es ", "est ", "est ", "sommes ", "êtes ", "sont ", "sont "}
        ' "il, on" and "elle" are separate lines so that the feminine line can take the "e"
        ' agreement. "je" or "j'" follows the first letter of the être form.
        Dim Ppronom() As String = {"je " & vbTab & vbTab, "tu " & vbTab & vbTab, "il, on " & vbTab, "elle " & vbTab & vbTab, "nous " & vbTab, "vous " & vbTab, "ils " & vbTab & vbTab, "elles " & vbTab}
        Dim avoir() As String = {"ai ", "as ", "a ", "avons ", "avez ", "ont "}
        ' This local pronom hides the field of the same name. Its first entry is always "j' "
        ' because every avoir form here begins with a vowel.
        Dim pronom() As String = {"j' " & vbTab & vbTab, "tu " & vbTab & vbTab, "il, elle, on ", "nous " & vbTab, "vous " & vbTab, "ils, elles " & vbTab}
        Chaine = ""
        If derniereL <> "*" Then                 'Le verbe n'est pas pronominal : auxiliaire AVOIR
            For i = 0 To 5
                Chaine = Chaine + pronom(i) + vbTab + avoir(i) + participe.Text + vbCrLf
            Next
        Else                                     'Le verbe est pronominal : auxiliaire ETRE
            For i = 0 To 2
                Chaine = Chaine + Ppronom(i) + vbTab + Spronom(i) + participe.Text + vbCrLf
            Next
            ' Under être the participle agrees with the subject: "e" for elle, "s" for nous, vous
            ' and ils, "es" for elles.
            Chaine = Chaine + Ppronom(3) + vbTab + Spronom(3) + participe.Text + "e" + vbCrLf
            For i = 4 To 6
                Chaine = Chaine + Ppronom(i) + vbTab + Spronom(i) + participe.Text + "s" + vbCrLf
            Next
            Chaine = Chaine + Ppronom(7) + vbTab + Spronom(7) + participe.Text + "es" + vbCrLf
        End If
        Conjugaison.Text = Chaine
        i = 1

        If derniereL <> "*" Then  'Le verbe n'est pas pronominal : auxiliaire AVOIR
            For j = 0 To 5
                ' Each search starts one past the previous hit, so the forms must be searched in
                ' display order. Repeated forms such as "est " or "sont " then land on successive
                ' lines. If a form is missing, InStr returns 0 and Select(-1, …) throws.
                i = InStr(i + 1, Conjugaison.Text, avoir(j))
                Slongueur = avoir(j).Length
                Conjugaison.Select(i - 1, Slongueur) 'on cherche les AVOIR de l'auxiliaire, pour les colorer en bleu
                Conjugaison.SelectionColor = Color.Blue
            Next
        Else                        'Le verbe est pronominal : auxiliaire ETRE
            For j = 0 To 7
                ' Same sequential search over the eight être lines. Both "est " entries and both
                ' "sont " entries rely on the start moving past the previous hit.
                i = InStr(i + 1, Conjugaison.Text, Spronom(j))
                Slongueur = Spronom(j).Length
                Conjugaison.Select(i - 1, Slongueur) 'on cherche les ÊTRE de l'auxiliaire, pour les colorer en bleu
                Conjugaison.SelectionColor = Color.Blue
            Next
        End If

    End Sub

    '************** CONJUGAISON AU PLUS QUE PARFAIT ***************
    Private Sub PlusParfait_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PlusParfait.Click
        Dim i, j As Integer
        Dim Slongueur As Integer
        Dim Spronom(7) As String
        Dim Chaine As String
        Spronom = {"étais ", "étais ", "était ", "était ", "étions ", "étiez ", "étaient ", "étaient "}
        Dim Ppronom() As String = {"j' " & vbTab & vbTab, "tu " & vbTab & vbTab, "il, on " & vbTab, "elle " & vbTab & vbTab, "nous " & vbTab, "vous " & vbTab, "ils " & vbTab & vbTab, "elles " & vbTab}
        Dim avoir() As String = {"avais ", "avais ", "avait ", "avions ", "aviez ", "avaient "}
        Dim pronom() As String = {"j' " & vbTab & vbTab, "tu " & vbTab & vbTab, "il, elle, on ", "nous " & vbTab, "vous " & vbTab, "ils, elles " & vbTab}
        Chaine = ""
        If derniereL <> "*" Then       'Le verbe n'est pas pronominal : auxiliaire AVOIR
            For i = 0 To 5
                Chaine = Chaine + pronom(i) + vbTab + avoir(i) + participe.Text + vbCrLf
            Next
        Else                           'Le verbe est pronominal : auxiliaire ETRE
            For i = 0 To 2
                Chaine = Chaine + Ppronom(i) + vbTab + Spronom(i) + participe.Text + vbCrLf
            Next
            Chaine = Chaine + Ppronom(3) + vbTab + Spronom(3) + participe.Text + "e" + vbCrLf
            For i = 4 To 6
                Chaine = Chaine + Ppronom(i) + vbTab + Spronom(i) + participe.Text + "s" + vbCrLf
            Next
            Chaine = Chaine + Ppronom(7) + vbTab + Spronom(7) + participe.Text + "es" + vbCrLf
        End If
        Conjugaison.Text = Chaine
        i = 1
        If derniereL <> "*" Then       'Le verbe n'est pas pronominal : auxiliaire AVOIR
            For j = 0 To 5
                i = InStr(i + 1, Conjugaison.Text, avoir(j))
                Slongueur = avoir(j).Length
                Conjugaison.Select(i - 1, Slongueur)  'on cherche les AVOIR de l'auxiliaire, pour les colorer en bleu
                Conjugaison.SelectionColor = Color.Blue
            Next
        Else                            'Le verbe est pronominal : auxiliaire ETRE
            For j = 0 To 7
                i = InStr(i + 1, Conjugaison.Text, Spronom(j))
                Slongueur = Spronom(j).Length
                Conjugaison.Select(i - 1, Slongueur)  'on cherche les ÊTRE de l'auxiliaire, pour les colorer en bleu
                Conjugaison.SelectionColor = Color.Blue
            Next
        End If
    End Sub
    '************** CONJUGAISON AU PASSE ANTERIEUR ***************
    Private Sub PasseAnterieur_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseAnterieur.Click
        Dim i, j As Integer
        Dim Slongueur As Integer
        Dim Spronom(7) As String
        Dim Chaine As String
        Spronom = {"fus  ", "fus  ", "fut  ", "fut  ", "fûmes ", "fûtes ", "furent ", "furent "}
        Dim Ppronom() As String = {"je " & vbTab & vbTab, "tu " & vbTab & vbTab, "il, on " & vbTab, "elle " & vbTab & vbTab, "nous " & vbTab, "vous " & vbTab, "ils " & vbTab & vbTab, "elles " & vbTab}
        Dim avoir() As String = {"eus ", "eus ", "eut ", "eûmes ", "eûtes ", "eurent "}
        Dim pronom() As String = {"j' " & vbTab & vbTab, "tu " & vbTab & vbTab, "il, elle, on ", "nous " & vbTab, "vous " & vbTab, "ils, elles " & vbTab}
        Chaine = ""
        If derniereL <> "*" Then       'Le verbe n'est pas pronominal : auxiliaire AVOIR
            For i = 0 To 5
                Chaine = Chaine + pronom(i) + vbTab + avoir(i) + participe.Text + vbCrLf
            Next
        Else                             'Le verbe est pronominal : auxiliaire ETRE
            For i = 0 To 2
                Chaine = Chaine + Ppronom(i) + vbTab + Spronom(i) + participe.Text + vbCrLf
            Next
            Chaine = Chaine + Ppronom(3) + vbTab + Spronom(3) + participe.Text + "e" + vbCrLf
            For i = 4 To 6
                Chaine = Chaine + Ppronom(i) + vbTab + Spronom(i) + participe.Text + "s" + vbCrLf
            Next
            Chaine = Chaine + Ppronom(7) + vbTab + Spronom(7) + participe.Text + "es" + vbCrLf
        End If
        Conjugaison.Text = Chaine
        i = 1
        If derniereL <> "*" Then       'Le verbe n'est pas pronominal : auxiliaire AVOIR
            For j = 0 To 5
                i = InStr(i + 1, Conjugaison.Text, avoir(j))
                Slongueur = avoir(j).Length
                Conjugaison.Select(i - 1, Slongueur)  'on cherche les AVOIR de l'auxiliaire, pour les colorer en bleu
                Conjugaison.SelectionColor = Color.Blue
            Next
        Else                          'Le verbe est pronominal : auxiliaire ETRE
            For j = 0 To 7
                i = InStr(i + 1, Conjugaison.Text, Spronom(j))
                Slongueur = Spronom(j).Length
                Conjugaison.Select(i - 1, Slongueur)   'on cherche les ÊTRE de l'auxiliaire, pour les colorer en bleu
                Conjugaison.SelectionColor = Color.Blue
            Next
        End If
    End Sub

    '************** CONJUGAISON AU FUTUR ANTERIEUR ***************
    Private Sub FuturAnterieur_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FuturAnterieur.Click
        Dim i, j As Integer
        Dim Slongueur As Integer
        Dim Spronom(7) As String
        Dim Chaine As String
        Spronom = {"serai ", "seras ", "sera ", "sera ", "serons ", "serez ", "seront ", "seront "}
        Dim Ppronom() As String = {"je " & vbTab & vbTab, "tu " & vbTab & vbTab, "il, on " & vbTab, "elle " & vbTab & vbTab, "nous " & vbTab, "vous " & vbTab, "ils " & vbTab & vbTab, "elles " & vbTab}
        Dim avoir() As String = {"aurai ", "auras ", "aura ", "aurons ", "aurez ", "auront "}
        Dim pronom() As String = {"j' " & vbTab & vbTab, "tu " & vbTab & vbTab, "il, elle, on ", "nous " & vbTab, "vous " & vbTab, "ils, elles " & vbTab}
        Chaine = ""
        If derniereL <> "*" Then        'Le verbe n'est pas pronominal : auxiliaire AVOIR
            For i = 0 To 5
                Chaine = Chaine + pronom(i) + vbTab + avoir(i) + participe.Text + vbCrLf
            Next
        Else                             'Le verbe est pronominal : auxiliaire ETRE
            For i = 0 To 2
                Chaine = Chaine + Ppronom(i) + vbTab + Spronom(i) + participe.Text + vbCrLf
            Next
            Chaine = Chaine + Ppronom(3) + vbTab + Spronom(3) + participe.Text + "e" + vbCrLf
            For i = 4 To 6
                Chaine = Chaine + Ppronom(i) + vbTab + Spronom(i) + participe.Text + "s" + vbCrLf
            Next
            Chaine = Chaine + Ppronom(7) + vbTab + Spronom(7) + participe.Text + "es" + vbCrLf
        End If
        Conjugaison.Text = Chaine
        i = 1
        If derniereL <> "*" Then   'Le verbe n'est pas pronominal : auxiliaire AVOIR
            For j = 0 To 5
                i = InStr(i + 1, Conjugaison.Text, avoir(j))
                Slongueur = avoir(j).Length
                Conjugaison.Select(i - 1, Slongueur)  'on cherche les AVOIR de l'auxiliaire, pour les colorer en bleu
                Conjugaison.SelectionColor = Color.Blue
            Next
        Else                         'Le verbe est pronominal : auxiliaire ETRE
            For j = 0 To 7
                i = InStr(i + 1, Conjugaison.Text, Spronom(j))
                Slongueur = Spronom(j).Length
                Conjugaison.Select(i - 1, Slongueur)   'on cherche les ÊTRE de l'auxiliaire, pour les colorer en bleu
                Conjugaison.SelectionColor = Color.Blue
            Next
        End If
    End Sub

    '************** A L'ACTIVATION DU FORMULAIRE ***************
    Private Sub PremierGroupeEer_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        'Utilisation de la fonction SubString pour avoir le dernier caractère au lieu de la fonction LastIndexOf avec  l'index du dernier caractère
        Dim Verb = AconjuguerG1
        ' AconjuguerG1 must not be empty. With an empty string, Len - 1 is -1 and Substring
        ' throws. A trailing "*" makes the compound tenses use être, and it is removed from the
        ' displayed infinitive.
        derniereL = Verb.Substring(Len(Verb) - 1, 1)
        If derniereL = "*" Then  'au -1 de la longueur de la chaine de caractères
            infinitif.Text = Verb.Substring(0, Len(AconjuguerG1) - 1)
        Else
            infinitif.Text = Verb
        End If
        ' Drops the last two letters, taken to be "er": "lever" gives "lev" and the participle
        ' "levé".
        radical.Text = infinitif.Text.Substring(0, Len(infinitif.Text) - 2)
        participe.Text = radical.Text + "é"
        premiereL = infinitif.Text.Substring(0, 1)
        Dim index As Integer = radical.Text.LastIndexOf("é")    'La forme é.er
        Dim DerniereLettre As String = radical.Text.Substring(radical.Text.Length - 1)
        If index = radical.Text.Length - 2 Or (index = radical.Text.Length - 3 And DerniereLettre <> "i") Then
            ' Turns into è an é that sits one letter before the end of the radical, or two letters
            ' before it when the last letter is not "i". For example, "céder" gives the radical
            ' "céd", LastIndexOf("é") = 1 = 3 - 2, so radi1 becomes "cèd".
            radi1 = radical.Text.Substring(0, index) + "è" + radical.Text.Substring(index + 1)
        Else
            radi1 = radical.Text
        End If
        index = radical.Text.LastIndexOf("e")    'La forme e.er (peser)
        ' Only an "e" one letter before the end counts. "lev" has its e at 1 = 3 - 2 and gives
        ' "lèv"; "achev" has it at 3 = 5 - 2 and gives "achèv".
        If index = radical.Text.Length - 2 Then
            radi2 = radical.Text.Substring(0, index) + "è" + radical.Text.Substring(index + 1)
            peser = True
        Else
            peser = False
            radi2 = radical.Text
        End If
        ' This runs after the é branch, so for an e.er verb radi2 replaces whatever that branch
        ' put in radi1.
        If peser = True Then
            radi1 = radi2                       'Pour tous les temps les radicaux deviennent identiques
        End If
    End Sub

    '--------------------- LISTES DEROULANTES DES VERBES ---------------------
    '------------------- ENREGISTREMENT DU CHOIX DU VERBE --------------
    '***************** VERBES DU PREMIER GROUPE EN e.er ****************
    Private Sub Verbes_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Verbes.SelectedIndexChanged
        ' Choosing a verb does not redraw Conjugaison. The tense on screen keeps the old verb
        ' until a tense button is clicked again.
        Dim index As Integer
        Dim Item As String
        Dim Verb As String
        Item = Verbes.SelectedItem.ToString
        Verb = Item
        ' Stored so that the Activated handler, which runs every time the form is activated,
        ' rebuilds this verb and not the one the form was opened with.
        AconjuguerG1 = Verb
        'Utilisation de la fonction SubString pour avoir le dernier caractère au lieu de la fonction LastIndexOf avec  l'index du dernier caractère
        derniereL = Verb.Substring(Len(Verb) - 1, 1)
        If derniereL = "*" Then  'au -1 de la longueur de la chaine de caractères
            infinitif.Text = Verb.Substring(0, Len(Verbes.SelectedItem) - 1)
        Else
            infinitif.Text = Verb
        End If
        radical.Text = infinitif.Text.Substring(0, Len(infinitif.Text) - 2)
        participe.Text = radical.Text + "é"
        premiereL = infinitif.Text.Substring(0, 1)
        index = radical.Text.LastIndexOf("e")    'La forme e.er (peser)
        If index = radical.Text.Length - 2 Then
            radi2 = radical.Text.Substring(0, index) + "è" + radical.Text.Substring(index + 1)
            peser = True
        Else
            peser = False
            radi2 = radical.Text
        End If
        ' radi1 is set here only when peser is True, because this handler has no é branch. For any
        ' other verb it keeps the value from the previous verb.
        If peser = True Then
            radi1 = radi2                       'Pour tous les temps les radicaux deviennent identiques
        End If
    End Sub
    '******************** BONUS ******************
    Private Sub BtnSubjonctif_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnSubjonctif.Click
        ' My.Forms returns a single default instance, so repeated clicks reuse the same form.
        My.Forms.PremierGroupeEerS.Show()
    End Sub
    '************************************************************************
    Private Sub Button1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button1.Click
        ' Closes the companion form first so that it does not stay open after this one. Reading
        ' My.Forms.PremierGroupeEerS creates that form if it was never opened.
        My.Forms.PremierGroupeEerS.Close()
        Me.Close()
    End Sub
End Class
