Public Class TroisiemeCroitre
    ''' <summary>
    ''' Both are set from the chosen infinitive by SelectedIndexChanged and Activated. derniereL is
    ''' "*" only for the starred entry, which switches the compound tenses to être.
    ''' </summary>
    Dim premiereL, derniereL As String
    ''' <summary>
    ''' Tabs pad each pronoun so the stems line up; "il, elle, on " is long enough to need none.
    ''' Index 6 is the elided form, used in place of index 0.
    ''' </summary>
    Dim pronom() As String = {"je " & Chr(9) & Chr(9), "tu " & Chr(9) & Chr(9), "il, elle, on ", "nous " & Chr(9), "vous " & Chr(9), "ils, elles " & Chr(9), "j' " & Chr(9) & Chr(9)}

    Private Sub present_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles present.Click
        'Les valeurs suivantes sont propres au verbe à conjuguer
        Dim terminaison() As String = {"oîs    ", "oîs    ", "oît    ", "oissons", "oissez ", "oissent"}

        'Cette variable va recueillir la conjugaison
        Dim monChamp As String = ""
        Dim i As Integer = 0
        ' The loop runs exactly six times, for indexes 0 to 5 of terminaison and pronom.
        Do
            'Si le verbe commence par une voyelle ou un "é", le pronom n'est pas en "je" mais en "j'"
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And i = 0 Then
                ' Elision applies only to i = 0, the first person singular. For example,
                ' "accroître" gives the "j' " pronoun before "accroîs".
                monChamp = monChamp & pronom(6) & Chr(9) & radical.Text & terminaison(i) & vbCrLf
            Else
                monChamp = monChamp & pronom(i) & Chr(9) & radical.Text & terminaison(i) & vbCrLf
            End If
            i += 1
        Loop Until i > 5
        Conjugaison.Text = monChamp
        'Pour chaque retour chariot la valeur de la variable i vaut la valeur de la position du retour chariot dans le RichTextBox
        'Au lieu de prendre la position du retour chariot, on prend la position du début de la terminaison

        i = 1
        'On part de la position 1 puis on avance de retour chariot en retour chariot
        While i <> 0
            ' Colouring counts back from each line feed, so pronoun and stem widths do not matter,
            ' but every ending must be padded to exactly 7 characters. InStr is 1-based, so a line
            ' feed at position i puts the ending at 0-based i - 8 to i - 2. This assumes each line
            ' break is stored as a single character in the RichTextBox.
            i = InStr(i + 1, Conjugaison.Text, vbLf)
            'La valeur 0 correspond à la fin du texte, donc le dernier retour chariot. On sort de la boucle.
            If i = 0 Then Exit While
            'La terminaison se trouve à 7 caractères avant le retour chariot
            'La coloration se fait donc sur 7 caractères à partir de cette position
            Conjugaison.Select(i - 8, 7)
            Conjugaison.SelectionColor = Color.Red

        End While
    End Sub
    Private Sub imparfait_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imparfait.Click
        'Les valeurs suivantes sont propres au verbe à conjuguer
        Dim terminaison() As String = {"oissais  ", "oissais  ", "oissait  ", "oissions ", "oissiez  ", "oissaient"}

        'Cette variable va recueillir la conjugaison
        Dim monChamp As String = ""
        Dim i As Integer = 0
        Do
            'Si le verbe commence par une voyelle ou un "é", le pronom n'est pas en "je" mais en "j'"
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And i = 0 Then
                monChamp = monChamp & pronom(6) & Chr(9) & radical.Text & terminaison(i) & vbCrLf
            Else
                monChamp = monChamp & pronom(i) & Chr(9) & radical.Text & terminaison(i) & vbCrLf
            End If
            i += 1
        Loop Until i > 5
        Conjugaison.Text = monChamp
        'Pour chaque retour chariot la valeur de la variable i vaut la valeur de la position du retour chariot dans le RichTextBox
        'Au lieu de prendre la position du retour chariot, on prend la position du début de la terminaison

        i = 1
        'On part de la position 1 puis on avance de retour chariot en retour chariot
        While i <> 0
            ' This is the same scheme with 9-character endings, "oissaient" being the longest,
            ' hence Select(i - 10, 9). Changing one ending's length means re-padding all six and
            ' changing both numbers.
            i = InStr(i + 1, Conjugaison.Text, vbLf)
            'La valeur 0 correspond à la fin du texte, donc le dernier retour chariot. On sort de la boucle.
            If i = 0 Then Exit While
            'La terminaison se trouve à 9 caractères avant le retour chariot
            'La coloration se fait donc sur 9 caractères à partir de cette position
            Conjugaison.Select(i - 10, 9)
            Conjugaison.SelectionColor = Color.Red

        End While
    End Sub
    Private Sub futur_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles futur.Click
        'Les valeurs suivantes sont propres au verbe à conjuguer
        Dim terminaison() As String = {"oîtrai ", "oîtras ", "oîtra  ", "oîtrons", "oîtrez ", "oîtront"}

        'Cette variable va recueillir la conjugaison
        Dim monChamp As String = ""
        Dim i As Integer = 0
        Do
            'Si le verbe commence par une voyelle ou un "é", le pronom n'est pas en "je" mais en "j'"
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And i = 0 Then
                monChamp = monChamp & pronom(6) & Chr(9) & radical.Text & terminaison(i) & vbCrLf
            Else
                monChamp = monChamp & pronom(i) & Chr(9) & radical.Text & terminaison(i) & vbCrLf
            End If
            i += 1
        Loop Until i > 5
        Conjugaison.Text = monChamp
        'Pour chaque retour chariot la valeur de la variable i vaut la valeur de la position du retour chariot dans le RichTextBox
        'Au lieu de prendre la position du retour chariot, on prend la position du début de la terminaison

        i = 1
        'On part de la position 1 puis on avance de retour chariot en retour chariot
        While i <> 0
            ' This uses the same 7-character scheme as the present; "oîtrons" and "oîtront" set
            ' the width.
            i = InStr(i + 1, Conjugaison.Text, vbLf)
            'La valeur 0 correspond à la fin du texte, donc le dernier retour chariot. On sort de la boucle.
            If i = 0 Then Exit While
            'La terminaison se trouve à 7 caractères avant le retour chariot
            'La coloration se fait donc sur 7 caractères à partir de cette position
            Conjugaison.Select(i - 8, 7)
            Conjugaison.SelectionColor = Color.Red

        End While
    End Sub
    Private Sub imperatif_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imperatif.Click
        'Les valeurs suivantes sont propres au verbe à conjuguer

        'oîs/oissons/oissez 
        Dim terminaison() As String = {"oîs    ", "oissons", "oissez "}

        'Cette variable va recueillir la conjugaison
        Dim monChamp As String = ""
        Dim i As Integer = 0
        Do
            monChamp = monChamp & radical.Text & terminaison(i) & vbCrLf
            i += 1
        Loop Until i > 2
        Conjugaison.Text = monChamp
        'Pour chaque retour chariot la valeur de la variable i vaut la valeur de la position du retour chariot dans le RichTextBox
        'Au lieu de prendre la position du retour chariot, on prend la position du début de la terminaison

        i = 1
        'On part de la position 1 puis on avance de retour chariot en retour chariot
        While i <> 0
            ' There are only three lines and no pronoun column. The endings are padded to 7 like
            ' the present, so the same i - 8 offset applies.
            i = InStr(i + 1, Conjugaison.Text, vbLf)
            'La valeur 0 correspond à la fin du texte, donc le dernier retour chariot. On sort de la boucle.
            If i = 0 Then Exit While
            'La terminaison se trouve à 7 caractères avant le retour chariot
            'La coloration se fait donc sur 7 caractères à partir de cette position
            Conjugaison.Select(i - 8, 7)
            Conjugaison.SelectionColor = Color.Red

        End While
    End Sub
    ''' <summary>
    ''' The passé simple endings are appended to the full stem: "cr" + "ûs" gives "crûs".
    ''' </summary>
    Private Sub PasseSimple_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseSimple.Click

        'Les valeurs suivantes sont propres au verbe à conjuguer
        Dim terminaison() As String = {"ûs   ", "ûs   ", "ût   ", "ûmes ", "ûtes ", "ûrent"}
        'on ôte la dernière lettre au radical
        Dim base As String = radical.Text.Substring(0, Len(radical.Text) - 1)

        'Cette variable va recueillir la conjugaison
        Dim monChamp As String = ""
        Dim i As Integer = 0
        Do
            'Si le verbe commence par une voyelle ou un "é", le pronom n'est pas en "je" mais en "j'"
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And i = 0 Then
                monChamp = monChamp & pronom(6) & Chr(9) & radical.Text & terminaison(i) & vbCrLf
            Else
                monChamp = monChamp & pronom(i) & Chr(9) & radical.Text & terminaison(i) & vbCrLf
            End If
            i += 1
        Loop Until i > 5
        Conjugaison.Text = monChamp
        'Pour chaque retour chariot la valeur de la variable i vaut la valeur de la position du retour chariot dans le RichTextBox
        'Au lieu de prendre la position du retour chariot, on prend la position du début de la terminaison

        i = 1
        'On part de la position 1 puis on avance de retour chariot en retour chariot
        While i <> 0
            i = InStr(i + 1, Conjugaison.Text, vbLf)
            'La valeur 0 correspond à la fin du texte, donc le dernier retour chariot. On sort de la boucle.
            If i = 0 Then Exit While

            ' These endings are 5 characters wide ("ûrent"), so the ending starts 6 positions
            ' before the 1-based line feed.
            Conjugaison.Select(i - 6, 5)
            Conjugaison.SelectionColor = Color.Red

        End While
    End Sub

    Private Sub PasseCompose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseCompose.Click

        'Les valeurs suivantes sont propres au verbe à conjuguer
        Dim terminaison() As String
        'Avoir au présent
        Dim auxiliaire() As String

        'suis es est est sommes êtes sont sont 
        terminaison = {"suis ", "es ", "est ", "est ", "sommes ", "êtes ", "sont ", "sont "}

        'je,tu,il,on,elle,nous,vous,ils,elles
        Dim pronomM() As String = {"je " & Chr(9) & Chr(9), "tu " & Chr(9) & Chr(9), "il, on " & Chr(9), "elle " & Chr(9) & Chr(9), "nous " & Chr(9), "vous " & Chr(9), "ils " & Chr(9) & Chr(9), "elles " & Chr(9)}
        'ai as a avons avez ont 
        auxiliaire = {"ai ", "as ", "a ", "avons ", "avez ", "ont "}
        'j',tu,il,elle,nous,vous,ils,elles
        Dim pronomF() As String = {"j' " & Chr(9) & Chr(9), "tu " & Chr(9) & Chr(9), "il, elle, on ", "nous " & Chr(9), "vous " & Chr(9), "ils, elles " & Chr(9)}

        'Cette variable va recueillir la conjugaison
        Dim monChamp As String = ""
        '3 variables entières
        Dim i As Integer
        Dim nombre As Integer
        Dim longueur As Integer

        ' Only entries ending in "*" (here "décroître*") take the être branch. That branch writes
        ' eight lines, splitting il/on from elle and ils from elles so the participle can agree.
        ' Without the star, avoir is used and the participle never changes.
        If derniereL <> "*" Then  'Si le verbe à conjuguer se termine par "*", le participe ne s'accorde pas donc pas de conjugaison avec un pronom féminin


            'J'ai  ... Tu as ...
            For i = 0 To 5
                ' pronomF always starts with "j' " because every avoir form begins with a vowel.
                ' For that reason premiereL is not consulted in the compound tenses.
                monChamp = monChamp & pronomF(i) & Chr(9) & auxiliaire(i) & participe.Text & vbCrLf
            Next

        Else

            'Je suis ... Tu es ... Elle est ... Nous sommes ... Vous êtes ...
            For i = 0 To 2
                monChamp = monChamp & pronomM(i) & Chr(9) & terminaison(i) & participe.Text & vbCrLf
            Next
            ' Agreement adds "e" for elle, "s" for nous, vous and ils (indexes 4 to 6), and "es"
            ' for elles. For example, "décroître*" gives "elle est décrue".
            monChamp = monChamp & pronomM(3) & Chr(9) & terminaison(3) & participe.Text & "e" & vbCrLf
            For i = 4 To 6
                monChamp = monChamp & pronomM(i) & Chr(9) & terminaison(i) & participe.Text & "s" & vbCrLf
            Next

            monChamp = monChamp & pronomM(7) & Chr(9) & terminaison(7) & participe.Text & "es" & vbCrLf
        End If

        Conjugaison.Text = monChamp


        ' nombre starts at 1, so the first search begins at position 2. Position 1 holds a pronoun
        ' letter, never an auxiliary.
        nombre = 1

        'On part du début vers la gauche du texte et on avance avec la chaîne à trouver

        If derniereL <> "*" Then
            ' Six searches are made, one per auxiliary form. The colour length is the full search
            ' string, including its trailing space.
            For i = 0 To 5
                'nombre prend la valeur de la position de la chaîne à trouver à partir de la position indiquée (nombre)
                nombre = InStr(nombre + 1, Conjugaison.Text, auxiliaire(i))
                'La longueur de la chaîne à trouver est nécessaire pour connaître la longueur de la chaîne en couleur
                longueur = (auxiliaire(i)).Length
                Conjugaison.Select(nombre - 1, longueur)
                Conjugaison.SelectionColor = Color.Blue

            Next

        Else
            ' Each search restarts one past the previous match, so repeated forms such as the two
            ' "est " and the two "sont " land on successive lines. Every string must occur after
            ' the previous match. If InStr finds nothing, nombre is 0 and Select receives -1.
            For i = 0 To 7
                'nombre prend la valeur de la position de la chaîne à trouver à partir de la position indiquée (nombre)
                nombre = InStr(nombre + 1, Conjugaison.Text, terminaison(i))
                'La longueur de la chaîne à trouver est nécessaire pour connaître la longueur de la chaîne en couleur
                longueur = (terminaison(i)).Length
                Conjugaison.Select(nombre - 1, longueur)
                Conjugaison.SelectionColor = Color.Blue

            Next

        End If

    End Sub

    Private Sub PlusParfait_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PlusParfait.Click

        'Les valeurs suivantes sont propres au verbe à conjuguer
        Dim terminaison() As String
        'Avoir à l'imparfait
        Dim auxiliaire() As String

        'étais étais était était étions étiez étaient étaient 
        terminaison = {"étais ", "étais ", "était ", "était ", "étions ", "étiez ", "étaient ", "étaient "}

        'j',tu,il,on,elle,nous,vous,ils,elles
        Dim pronomM() As String = {"j' " & Chr(9) & Chr(9), "tu " & Chr(9) & Chr(9), "il, on " & Chr(9), "elle " & Chr(9) & Chr(9), "nous " & Chr(9), "vous " & Chr(9), "ils " & Chr(9) & Chr(9), "elles " & Chr(9)}
        'avais avais avait avions aviez avaient
        auxiliaire = {"avais ", "avais ", "avait ", "avions ", "aviez ", "avaient "}
        'j',tu,il,elle,nous,vous,ils,elles
        Dim pronomF() As String = {"j' " & Chr(9) & Chr(9), "tu " & Chr(9) & Chr(9), "il, elle, on ", "nous " & Chr(9), "vous " & Chr(9), "ils, elles " & Chr(9)}

        'Cette variable va recueillir la conjugaison
        Dim monChamp As String = ""
        '3 variables entières
        Dim i As Integer
        Dim nombre As Integer
        Dim longueur As Integer

        ' The split is the same as in the passé composé: a starred entry gives être with
        ' agreement, any other entry gives avoir with six lines.
        If derniereL <> "*" Then  'Si le verbe à conjuguer se termine par "*", le participe ne s'accorde pas donc pas de conjugaison avec un pronom féminin


            'J'avais  ... Tu avais  ...
            For i = 0 To 5
                monChamp = monChamp & pronomF(i) & Chr(9) & auxiliaire(i) & participe.Text & vbCrLf
            Next

        Else

            'J'étais ...Tu étais ...
            For i = 0 To 2
                ' Here pronomM starts with "j' " rather than "je", because "étais" begins with a
                ' vowel.
                monChamp = monChamp & pronomM(i) & Chr(9) & terminaison(i) & participe.Text & vbCrLf
            Next
            monChamp = monChamp & pronomM(3) & Chr(9) & terminaison(3) & participe.Text & "e" & vbCrLf
            For i = 4 To 6
                monChamp = monChamp & pronomM(i) & Chr(9) & terminaison(i) & participe.Text & "s" & vbCrLf
            Next

            monChamp = monChamp & pronomM(7) & Chr(9) & terminaison(7) & participe.Text & "es" & vbCrLf
        End If

        Conjugaison.Text = monChamp


        nombre = 1

        'On part du début vers la gauche du texte et on avance avec la chaîne à trouver

        If derniereL <> "*" Then
            For i = 0 To 5 'Colorer l'auxiliaire (j'avais, tu avais, etc)
                'nombre prend la valeur de la position de la chaîne à trouver à partir de la position indiquée (nombre)
                nombre = InStr(nombre + 1, Conjugaison.Text, auxiliaire(i))
                'La longueur de la chaîne à trouver est nécessaire pour connaître la longueur de la chaîne en couleur
                longueur = (auxiliaire(i)).Length
                Conjugaison.Select(nombre - 1, longueur)
                Conjugaison.SelectionColor = Color.Blue

            Next

        Else 'Verbe 3ème groupe avec le "*" colorer l'auxiliaire (j'étais, tu étais, etc)
            ' There are eight searches, matching the eight être lines. "était " and "étaient "
            ' each appear twice and are found on successive lines because the search moves past
            ' each match.
            For i = 0 To 7

                nombre = InStr(nombre + 1, Conjugaison.Text, terminaison(i))

                longueur = (terminaison(i)).Length
                Conjugaison.Select(nombre - 1, longueur)
                Conjugaison.SelectionColor = Color.Blue

            Next

        End If

    End Sub

    Private Sub PasseAnterieur_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseAnterieur.Click

        'Les valeurs suivantes sont propres au verbe à conjuguer
        Dim terminaison() As String
        'Avoir au passé simple
        Dim auxiliaire() As String

        'fus fus fut fut fûmes fûtes furent furent 

        terminaison = {"fus  ", "fus  ", "fut  ", "fut  ", "fûmes ", "fûtes ", "furent ", "furent "}

        'je,tu,il,on,elle,nous,vous,ils,elles
        Dim pronomM() As String = {"je " & Chr(9) & Chr(9), "tu " & Chr(9) & Chr(9), "il, on " & Chr(9), "elle " & Chr(9) & Chr(9), "nous " & Chr(9), "vous " & Chr(9), "ils " & Chr(9) & Chr(9), "elles " & Chr(9)}
        'eus eus eut eûmes eûtes eurent
        auxiliaire = {"eus ", "eus ", "eut ", "eûmes ", "eûtes ", "eurent "}
        'j',tu,il,elle,nous,vous,ils,elles
        Dim pronomF() As String = {"j' " & Chr(9) & Chr(9), "tu " & Chr(9) & Chr(9), "il, elle, on ", "nous " & Chr(9), "vous " & Chr(9), "ils, elles " & Chr(9)}

        'Cette variable va recueillir la conjugaison
        Dim monChamp As String = ""
        '3 variables entières
        Dim i As Integer
        Dim nombre As Integer
        Dim longueur As Integer

        If derniereL <> "*" Then  'Si le verbe à conjuguer se termine par "*", le participe ne s'accorde pas donc pas de conjugaison avec un pronom féminin


            'J' eus crû , tu eus ...
            For i = 0 To 5
                monChamp = monChamp & pronomF(i) & Chr(9) & auxiliaire(i) & participe.Text & vbCrLf
            Next

        Else

            'Je fus ... Tu fus ...
            For i = 0 To 2
                ' "fus  " and "fut  " carry two trailing spaces. The same strings are used for
                ' writing and for searching, so they must stay identical.
                monChamp = monChamp & pronomM(i) & Chr(9) & terminaison(i) & participe.Text & vbCrLf
            Next
            monChamp = monChamp & pronomM(3) & Chr(9) & terminaison(3) & participe.Text & "e" & vbCrLf
            For i = 4 To 6
                monChamp = monChamp & pronomM(i) & Chr(9) & terminaison(i) & participe.Text & "s" & vbCrLf
            Next

            monChamp = monChamp & pronomM(7) & Chr(9) & terminaison(7) & participe.Text & "es" & vbCrLf
        End If

        Conjugaison.Text = monChamp


        nombre = 1

        'On part du début vers la gauche du texte et on avance avec la chaîne à trouver

        If derniereL <> "*" Then
            For i = 0 To 5
                'nombre prend la valeur de la position de la chaîne à trouver à partir de la position indiquée (nombre)
                nombre = InStr(nombre + 1, Conjugaison.Text, auxiliaire(i))
                'La longueur de la chaîne à trouver est nécessaire pour connaître la longueur de la chaîne en couleur
                longueur = (auxiliaire(i)).Length
                Conjugaison.Select(nombre - 1, longueur)
                Conjugaison.SelectionColor = Color.Blue

            Next

        Else
            For i = 0 To 7

                nombre = InStr(nombre + 1, Conjugaison.Text, terminaison(i))

                longueur = (terminaison(i)).Length
                Conjugaison.Select(nombre - 1, longueur)
                Conjugaison.SelectionColor = Color.Blue

            Next

        End If

    End Sub

    Private Sub FuturAnterieur_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FuturAnterieur.Click

        'Les valeurs suivantes sont propres au verbe à conjuguer
        Dim terminaison() As String
        'Avoir au futur
        Dim auxiliaire() As String

        'serai seras sera sera serons serez seront seront 
        terminaison = {"serai ", "seras ", "sera ", "sera ", "serons ", "serez ", "seront ", "seront "}

        'je,tu,il,on,elle,nous,vous,ils,elles
        Dim pronomM() As String = {"je " & Chr(9) & Chr(9), "tu " & Chr(9) & Chr(9), "il, on " & Chr(9), "elle " & Chr(9) & Chr(9), "nous " & Chr(9), "vous " & Chr(9), "ils " & Chr(9) & Chr(9), "elles " & Chr(9)}
        'aurai auras aura aurons aurez auront
        auxiliaire = {"aurai ", "auras ", "aura ", "aurons ", "aurez ", "auront "}
        'j',tu,il,elle,nous,vous,ils,elles
        Dim pronomF() As String = {"j' " & Chr(9) & Chr(9), "tu " & Chr(9) & Chr(9), "il, elle, on ", "nous " & Chr(9), "vous " & Chr(9), "ils, elles " & Chr(9)}

        'Cette variable va recueillir la conjugaison
        Dim monChamp As String = ""
        '3 variables entières
        Dim i As Integer
        Dim nombre As Integer
        Dim longueur As Integer

        If derniereL <> "*" Then  'Si le verbe à conjuguer se termine par "*", le participe ne s'accorde pas donc pas de conjugaison avec un pronom féminin


            'J aurai  ... Tu auras ...
            For i = 0 To 5
                monChamp = monChamp & pronomF(i) & Chr(9) & auxiliaire(i) & participe.Text & vbCrLf
            Next

        Else

            'Je serai ... Tu seras ...
            For i = 0 To 2
                monChamp = monChamp & pronomM(i) & Chr(9) & terminaison(i) & participe.Text & vbCrLf
            Next
            monChamp = monChamp & pronomM(3) & Chr(9) & terminaison(3) & participe.Text & "e" & vbCrLf
            For i = 4 To 6
                monChamp = monChamp & pronomM(i) & Chr(9) & terminaison(i) & participe.Text & "s" & vbCrLf
            Next

            monChamp = monChamp & pronomM(7) & Chr(9) & terminaison(7) & participe.Text & "es" & vbCrLf
        End If


        Conjugaison.Text = monChamp


        nombre = 1

        'On part du début vers la gauche du texte et on avance avec la chaîne à trouver

        If derniereL <> "*" Then
            For i = 0 To 5
                'nombre prend la valeur de la position de la chaîne à trouver à partir de la position indiquée (nombre)
                nombre = InStr(nombre + 1, Conjugaison.Text, auxiliaire(i))
                'La longueur de la chaîne à trouver est nécessaire pour connaître la longueur de la chaîne en couleur
                longueur = (auxiliaire(i)).Length
                Conjugaison.Select(nombre - 1, longueur)
                Conjugaison.SelectionColor = Color.Blue

            Next

        Else
            ' There are eight searches for the eight être lines. The second "sera " and the second
            ' "seront " are found on the next line because each search starts after the previous
            ' match.
            For i = 0 To 7

                nombre = InStr(nombre + 1, Conjugaison.Text, terminaison(i))

                longueur = (terminaison(i)).Length
                Conjugaison.Select(nombre - 1, longueur)
                Conjugaison.SelectionColor = Color.Blue

            Next

        End If

    End Sub

    Private Sub Verbes_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Verbes.SelectedIndexChanged
        Dim Aconjuguer As String = Verbes.SelectedItem.ToString
        ' The verb is stored in the module so that Activated rebuilds the same verb when the form
        ' regains focus.
        ModuleTroisiemeGroupe.Aconjuguer = Aconjuguer
        ' The star is a marker, not part of the verb; it is stripped before the infinitive is
        ' shown.
        derniereL = Aconjuguer.Substring(Len(Aconjuguer) - 1, 1)

        If derniereL = "*" Then
            infinitif.Text = Aconjuguer.Substring(0, Len(Verbes.SelectedItem) - 1)
        Else
            infinitif.Text = Aconjuguer
        End If
        ' Every entry ends in "oître", so dropping 5 characters leaves the stem: "accroître" gives
        ' "accr" and "croître" gives "cr". An infinitive shorter than 5 characters makes Substring
        ' throw.
        radical.Text = infinitif.Text.Substring(0, Len(infinitif.Text) - 5)
        ' The participle is the stem plus "û" for croître and recroître, plus "u" for the others:
        ' "cr" gives "crû", "accr" gives "accru". The ending tables depend on radical holding the
        ' stem without "oî".
        participe.Text = radical.Text & If(infinitif.Text = "croître" Or infinitif.Text = "recroître", "û", "u")
        premiereL = infinitif.Text.Substring(0, 1)
    End Sub

    Private Sub TroisiemeCroitre_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated

        ' This runs on every activation, including a return from the subjunctive screen. It
        ' rebuilds the labels from ModuleTroisiemeGroupe.Aconjuguer, so the value last written
        ' there wins. That value must be a non-empty string before the form is first activated, or
        ' Substring throws.
        Dim Aconjuguer As String = ModuleTroisiemeGroupe.Aconjuguer
        derniereL = Aconjuguer.Substring(Len(Aconjuguer) - 1, 1)
        If derniereL = "*" Then
            infinitif.Text = Aconjuguer.Substring(0, ModuleTroisiemeGroupe.Aconjuguer.Length - 1)
        Else
            infinitif.Text = Aconjuguer
        End If
        radical.Text = infinitif.Text.Substring(0, Len(infinitif.Text) - 5)
        participe.Text = radical.Text & If(infinitif.Text = "croître" Or infinitif.Text = "recroître", "û", "u")
        premiereL = infinitif.Text.Substring(0, 1)

    End Sub

    Private Sub BtnSubjonctif_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSubjonctif.Click
        ' Show is not modal, so this form stays usable while the other screen is open.
        TroisiemeCroitreS.Show()

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' The subjunctive screen is closed first so that it does not remain open after this one.
        TroisiemeCroitreS.Close()
        Me.Close()
    End Sub
End Class
