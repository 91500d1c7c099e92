''' <summary>
''' Conjugates the infinitive shown in infinitif into the Conjugaison box, with one click handler
''' per tense, and colours the part of each line that varies. Choosing a verb in Verbes, or
''' reactivating the form, fills radical, participe and premiereL from the infinitive. Every tense
''' handler reads those values, so they need to be set before a tense is clicked. Simple tenses join
''' a pronoun, the radical and a fixed-width ending, then colour the endings red. Compound tenses
''' join a pronoun, an auxiliary and the participle, then colour the auxiliaries blue. The
''' subjunctive is handled by the TroisiemeConduireS form.
''' </summary>
Public Class TroisiemeConduire

    ''' <summary>
    ''' First character of the infinitive, set by the selection and activation handlers. Only the
    ''' six lowercase letters a, e, i, o, u and é switch the first person to the elided pronoun.
    ''' </summary>
    Private premiereL As String
    ''' <summary>
    ''' Tabs pad each pronoun so the conjugated forms line up in one column. Index 6 is the elided
    ''' first-person form, used instead of index 0 before a vowel.
    ''' </summary>
    Private pronom() As String = New String(6) {"je " & vbTab & vbTab, "tu " & vbTab & vbTab, _
                                        "il, elle, on ", "nous " & vbTab, "vous " & vbTab, _
                                            "ils, elles " & vbTab, "j' " & vbTab & vbTab}

    Private Sub present_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles present.Click
        Dim i As Integer
        Dim Temoin As String
        ' Each ending is padded with spaces to exactly four characters, because the colouring loop
        ' below selects a fixed four characters before every line feed. With radical "condui", the
        ' fourth line reads "conduisons".
        Dim conjug() As String = New String(5) {"s   ", "s   ", "t   ", "sons", "sez ", "sent"}
        Temoin = ""
        For i = 0 To 5
            ' Only the first person (i = 0) is elided, so for a verb starting with a vowel the j'
            ' form replaces je and the other five pronouns stay unchanged.
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" _
                        Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And i = 0 Then
                Temoin = Temoin + pronom(6) + vbTab + radical.Text + conjug(i) + vbNewLine
            Else
                Temoin = Temoin + pronom(i) + vbTab + radical.Text + conjug(i) + vbNewLine
            End If
        Next i
        Conjugaison.Text = Temoin
        ' deb starts at 1, so the first search begins at position 2. Each later search starts just
        ' after the previous line feed, and the loop stops when InStr returns 0.
        Dim deb As Integer = 1
        Do While deb <> 0
            deb = InStr(deb + 1, Conjugaison.Text, vbLf, CompareMethod.Binary)
            If deb = 0 Then Exit Do
            ' InStr is 1-based and Select is 0-based, so a start of deb - 5 with length 4 covers
            ' exactly the four characters just before the line feed, which is the padded ending.
            Conjugaison.[Select](deb - 5, 4)
            Conjugaison.SelectionColor = Color.Red
        Loop
    End Sub

    Private Sub imparfait_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imparfait.Click
        Dim i As Integer
        Dim Temoin As String
        ' Six-character endings, matched by the deb - 7, 6 selection below. The radical "condui"
        ' gives "conduisais" through "conduisaient".
        Dim conjug() As String = New String(5) {"sais  ", "sais  ", "sait  ", _
                                                  "sions ", "siez  ", "saient"}
        Temoin = ""
        For i = 0 To 5
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" _
                        Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And i = 0 Then
                Temoin = Temoin + pronom(6) + vbTab + radical.Text + conjug(i) + vbNewLine
            Else
                Temoin = Temoin + pronom(i) + vbTab + radical.Text + conjug(i) + vbNewLine
            End If
        Next i
        Conjugaison.Text = Temoin
        Dim deb As Integer = 1
        Do While deb <> 0
            deb = InStr(deb + 1, Conjugaison.Text, vbLf, CompareMethod.Binary)
            If deb = 0 Then Exit Do
            Conjugaison.[Select](deb - 7, 6)
            Conjugaison.SelectionColor = Color.Red
        Loop
    End Sub

    Private Sub futur_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles futur.Click
        Dim i As Integer
        Dim Temoin As String
        ' The future builds on the radical rather than on the whole infinitive: "condui" + "rai"
        ' gives "conduirai".
        Dim conjug() As String = New String(5) {"rai ", _
                                                "ras ", "ra  ", "rons", "rez ", "ront"}
        Temoin = ""
        For i = 0 To 5
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" _
                        Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And i = 0 Then
                Temoin = Temoin + pronom(6) + vbTab + radical.Text + conjug(i) + vbNewLine
            Else
                Temoin = Temoin + pronom(i) + vbTab + radical.Text + conjug(i) + vbNewLine
            End If
        Next i
        Conjugaison.Text = Temoin
        Dim deb As Integer = 1
        Do While deb <> 0
            deb = InStr(deb + 1, Conjugaison.Text, vbLf, CompareMethod.Binary)
            If deb = 0 Then Exit Do
            Conjugaison.[Select](deb - 5, 4)
            Conjugaison.SelectionColor = Color.Red
        Loop
    End Sub

    Private Sub imperatif_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imperatif.Click
        Dim i As Integer
        Dim Temoin As String
        ' The imperative has only the tu, nous and vous forms and no pronouns, so each line is
        ' just radical plus ending, for example "conduis", "conduisons", "conduisez". The endings
        ' keep the four-character width that the colouring relies on.
        Dim conjug() As String = New String(2) {"s   ", "sons", "sez "}
        Temoin = ""
        For i = 0 To 2
            Temoin = Temoin + radical.Text + conjug(i) + vbNewLine
        Next i
        Conjugaison.Text = Temoin
        Dim deb As Integer = 1
        Do While deb <> 0
            deb = InStr(deb + 1, Conjugaison.Text, vbLf, CompareMethod.Binary)
            If deb = 0 Then Exit Do
            Conjugaison.[Select](deb - 5, 4)
            Conjugaison.SelectionColor = Color.Red
        Loop
    End Sub

    Private Sub PasseSimple_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseSimple.Click
        Dim i As Integer
        Dim Temoin, Radicalbis As String
        ' Six-character endings, as in the imperfect, so the colouring below selects six
        ' characters. The radical "condui" gives "conduisis".
        Dim conjug() As String = New String(5) {"sis   ", _
                                                "sis   ", "sit   ", "sîmes ", "sîtes ", "sirent"}
        Radicalbis = radical.Text.Substring(0, Len(radical.Text) - 1)
        Temoin = ""
        For i = 0 To 5
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" _
                        Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And i = 0 Then
                Temoin = Temoin + pronom(6) + vbTab + radical.Text + conjug(i) + vbNewLine
            Else
                Temoin = Temoin + pronom(i) + vbTab + radical.Text + conjug(i) + vbNewLine
            End If
        Next i
        Conjugaison.Text = Temoin
        Dim deb As Integer = 1
        Do While deb <> 0
            deb = InStr(deb + 1, Conjugaison.Text, vbLf, CompareMethod.Binary)
            If deb = 0 Then Exit Do
            Conjugaison.[Select](deb - 7, 6)
            Conjugaison.SelectionColor = Color.Red
        Loop
    End Sub

    Private Sub PasseCompose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseCompose.Click
        Dim i, Longueur, deb As Integer
        Dim Temoin As String
        Dim auxConju() As String = New String(5) {"ai ", "as ", "a ", "avons ", "avez ", "ont "}
        ' The first pronoun is always the elided j' here, because every auxiliary used in the
        ' compound tenses starts with a vowel.
        Dim Pronomes() As String = New String(5) {"j' " & vbTab & vbTab, "tu " & vbTab & vbTab, _
                                       "il, elle, on ", "nous " & vbTab, "vous " & vbTab, _
                                            "ils, elles " & vbTab}
        Temoin = ""
        For i = 0 To 5
            Temoin = Temoin + Pronomes(i) + vbTab + auxConju(i) + participe.Text + vbNewLine
        Next i
        Conjugaison.Text = Temoin
        deb = 1
        For i = 0 To 5
            ' Each search starts one past the previous match, so the six auxiliaries are found in
            ' line order. For example, "a " is searched for only after the "as " on the second
            ' line. The highlighted length includes the auxiliary's trailing space.
            deb = InStr(deb + 1, Conjugaison.Text, auxConju(i), CompareMethod.Binary)
            Longueur = (auxConju(i)).Length
            ' Subtracting 1 turns InStr's 1-based position into the 0-based start that Select
            ' expects.
            Conjugaison.[Select](deb - 1, Longueur)
            Conjugaison.SelectionColor = Color.Blue
        Next i

    End Sub

    Private Sub PlusParfait_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PlusParfait.Click
        Dim i, Longueur, deb As Integer
        Dim Temoin As String
        ' Imperfect forms of the auxiliary for the pluperfect. They are coloured blue by the same
        ' ordered search as the other compound tenses.
        Dim auxConju() As String = New String(5) {"avais ", "avais ", "avait ", "avions ", "aviez ", "avaient "}
        Dim Pronomes() As String = New String(5) {"j' " & vbTab & vbTab, "tu " & vbTab & vbTab, _
                                       "il, elle, on ", "nous " & vbTab, "vous " & vbTab, _
                                            "ils, elles " & vbTab}


        Temoin = ""
        For i = 0 To 5
            Temoin = Temoin + Pronomes(i) + vbTab + auxConju(i) + participe.Text + vbNewLine
        Next i
        Conjugaison.Text = Temoin
        deb = 1
        For i = 0 To 5
            deb = InStr(deb + 1, Conjugaison.Text, auxConju(i), CompareMethod.Binary)
            Longueur = (auxConju(i)).Length
            Conjugaison.[Select](deb - 1, Longueur)
            Conjugaison.SelectionColor = Color.Blue
        Next i
    End Sub

    Private Sub PasseAnterieur_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseAnterieur.Click
        Dim i, Longueur, deb As Integer
        Dim Temoin As String
        ' Passé simple forms of the auxiliary. Their different lengths are handled because the
        ' highlight length comes from each string.
        Dim auxConju() As String = New String(5) {"eus ", "eus ", "eut ", "eûmes ", "eûtes ", "eurent "}
        Dim Pronomes() As String = New String(5) {"j' " & vbTab & vbTab, "tu " & vbTab & vbTab, _
                                       "il, elle, on ", "nous " & vbTab, "vous " & vbTab, _
                                            "ils, elles " & vbTab}


        Temoin = ""
        For i = 0 To 5
            Temoin = Temoin + Pronomes(i) + vbTab + auxConju(i) + participe.Text + vbNewLine
        Next i
        Conjugaison.Text = Temoin
        deb = 1
        For i = 0 To 5
            deb = InStr(deb + 1, Conjugaison.Text, auxConju(i), CompareMethod.Binary)
            Longueur = (auxConju(i)).Length
            Conjugaison.[Select](deb - 1, Longueur)
            Conjugaison.SelectionColor = Color.Blue
        Next i
    End Sub

    Private Sub FuturAnterieur_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FuturAnterieur.Click
        Dim i, Longueur, deb As Integer
        Dim Temoin As String
        ' Future forms of the auxiliary, which give the futur antérieur when joined with the
        ' participle.
        Dim auxConju() As String = New String(5) {"aurai ", "auras ", _
                        "aura ", "aurons ", "aurez ", "auront "}
        Dim Pronomes() As String = New String(5) {"j' " & vbTab & vbTab, "tu " & vbTab & vbTab, _
                                       "il, elle, on ", "nous " & vbTab, "vous " & vbTab, _
                                            "ils, elles " & vbTab}
        Temoin = ""
        For i = 0 To 5
            Temoin = Temoin + Pronomes(i) + vbTab + auxConju(i) + participe.Text + vbNewLine
        Next i
        Conjugaison.Text = Temoin
        deb = 1
        For i = 0 To 5
            deb = InStr(deb + 1, Conjugaison.Text, auxConju(i), CompareMethod.Binary)
            Longueur = (auxConju(i)).Length
            Conjugaison.[Select](deb - 1, Longueur)
            Conjugaison.SelectionColor = Color.Blue
        Next i
    End Sub

    Private Sub radical_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radical.Click

    End Sub

    Private Sub Verbes_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Verbes.SelectedIndexChanged
        ' Aconjuguer keeps the chosen infinitive beyond this handler, so the Activated handler can
        ' restore the same verb.
        infinitif.Text = Verbes.SelectedItem.ToString
        Aconjuguer = infinitif.Text
        ' Drops the last two characters of the infinitive, so "conduire" becomes radical "condui"
        ' and participle "conduit". An infinitive shorter than two characters makes Substring
        ' throw.
        radical.Text = infinitif.Text.Substring(0, Len(infinitif.Text) - 2)
        participe.Text = radical.Text + "t"
        premiereL = infinitif.Text.Substring(0, 1)
    End Sub

    Private Sub TroisiemeConduire_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' The fields are rebuilt from Aconjuguer every time the form is activated, so Aconjuguer
        ' must hold an infinitive of at least two characters before the form is shown.
        infinitif.Text = Aconjuguer
        radical.Text = infinitif.Text.Substring(0, Len(infinitif.Text) - 2)
        participe.Text = radical.Text + "t"
        premiereL = infinitif.Text.Substring(0, 1)
    End Sub

    Private Sub BtnSubjonctif_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSubjonctif.Click
        ' The subjunctive opens in a separate form rather than in Conjugaison.
        TroisiemeConduireS.Show()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Closes the subjunctive form as well, so it does not stay open after this one closes.
        TroisiemeConduireS.Close()
        Me.Close()
    End Sub
End Class
