''' <summary>
''' Builds French conjugation tables for a third-group verb in the Conjugaison rich text box. Each
''' simple-tense button joins, for each row, a pronoun, a tab, the radical and a fixed ending, then
''' walks the finished text and colors each ending red. The compound-tense buttons instead join a
''' pronoun, an auxiliary and the participle, and color each auxiliary blue. The radical, participle
''' and first letter come from the infinitive, set either when a verb is picked in Verbes or when
''' the form is activated from the shared ModuleTroisiemeGroupe.Aconjuguer, so every tense button
''' depends on one of those having run. A second form holds the subjunctive, and the last button
''' closes it together with this one.
''' </summary>
Public Class TroisiemeValoir
    ''' <summary>
    ''' First character of the infinitive. It is compared only with lowercase vowels and "é", so a
    ''' capitalized initial never triggers elision.
    ''' </summary>
    Dim premiereL As String
    ''' <summary>
    ''' Indexes 0 to 5 are the six persons, and index 6 is the elided "j'" that replaces index 0.
    ''' The tabs line up the verb column.
    ''' </summary>
    Dim pronom() As String = {"je 		", "tu 		", "il, elle, on ", "nous 	", "vous 	", "ils, elles 	", "j' 		"}

    Private Sub present_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles present.Click

        ' Each ending is padded to four characters so the coloring loop can select a fixed width.
        ' For example, the infinitive "valoir" gives radical "va", so the first row ends in "vaux
        ' ".
        Dim terminaison() As String = {"ux  ", "ux  ", "ut  ", "lons", "lez ", "lent"}
        Dim RPresent As String = ""
        Dim passemalgreLaph As String

        For i As Integer = 0 To 5
            ' Elision applies only to the first row (i = 0); the other persons always use their
            ' own pronoun.
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And i = 0 Then
                passemalgreLaph = pronom(6)
                RPresent = RPresent & passemalgreLaph & vbTab & radical.Text & (terminaison(i)) & vbCrLf
            Else : RPresent = RPresent & pronom(i) & vbTab & radical.Text & (terminaison(i)) & vbCrLf
            End If
        Next

        Conjugaison.Text = RPresent
        Dim j As Integer = 1
        Dim position As Integer
        While j <> 0
            ' InStr is 1-based and returns 0 when nothing is found. Starting at j + 1 moves past
            ' the previous line break, and the first search starts at position 2.
            j = InStr(j + 1, Conjugaison.Text, vbLf)
            If j = 0 Then Exit While
            ' j - 1 is the 0-based index of the line break, so the four ending characters sit at j
            ' - 5 to j - 2. This holds when the control stores each row break as a single LF, as a
            ' RichTextBox does. Worked example: the row "je \t\t\tvaux  " puts the LF at index 12,
            ' so j = 13 and the selection covers indexes 8 to 11, which is "ux  ".
            position = j - 5
            Conjugaison.Select(position, 4)
            Conjugaison.SelectionColor = Color.Red
        End While
    End Sub

    Private Sub imparfait_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imparfait.Click
        ' These endings are padded to six characters, so the loop below uses j - 7 and a length of
        ' 6 instead of j - 5 and 4.
        Dim terminaison1() As String = {"lais  ", "lais  ", "lait  ", "lions ", "liez  ", "laient"}
        Dim RImparfait As String = ""
        Dim passemalgreLaph1 As String
        For i As Integer = 0 To 5
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And i = 0 Then
                passemalgreLaph1 = pronom(6)
                RImparfait = RImparfait & passemalgreLaph1 & vbTab & radical.Text & (terminaison1(i)) & vbCrLf
            Else : RImparfait = RImparfait & pronom(i) & vbTab & radical.Text & (terminaison1(i)) & vbCrLf
            End If
        Next

        Conjugaison.Text = RImparfait
        Dim j As Integer = 1
        Dim position As Integer
        While j <> 0
            j = InStr(j + 1, Conjugaison.Text, vbLf)
            If j = 0 Then Exit While
            position = j - 7
            Conjugaison.Select(position, 6)
            Conjugaison.SelectionColor = Color.Red
        End While

    End Sub
    Private Sub futur_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles futur.Click
        ' These endings replace the radical's tail sound, so "va" plus "udrai" gives "vaudrai".
        ' The six-character padding matches the j - 7 offset used below.
        Dim terminaison2() As String = {"udrai ", "udras ", "udra  ", "udrons", "udrez ", "udront"}
        Dim RFutur As String = ""
        Dim passemalgreLaph2 As String
        For i As Integer = 0 To 5
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And i = 0 Then
                passemalgreLaph2 = pronom(6)
                RFutur = RFutur & passemalgreLaph2 & vbTab & radical.Text & (terminaison2(i)) & vbCrLf
            Else : RFutur = RFutur & pronom(i) & vbTab & radical.Text & (terminaison2(i)) & vbCrLf
            End If
        Next
        Conjugaison.Text = RFutur
        Dim j As Integer = 1
        Dim position As Integer
        While j <> 0
            j = InStr(j + 1, Conjugaison.Text, vbLf)
            If j = 0 Then Exit While
            position = j - 7
            Conjugaison.Select(position, 6)
            Conjugaison.SelectionColor = Color.Red
        End While
    End Sub

    Private Sub imperatif_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imperatif.Click
        ' The imperative has only three rows and no pronoun column. Its endings are four
        ' characters wide, like the present, so it uses the same j - 5 offset.
        Dim terminaison3() As String = {"ux  ", "lons", "lez "}
        Dim RImperatif As String = ""

        For i As Integer = 0 To 2
            RImperatif = RImperatif & radical.Text & terminaison3(i) & vbCrLf
        Next
        Conjugaison.Text = RImperatif
        Dim j As Integer = 1
        Dim position As Integer
        While j <> 0
            j = InStr(j + 1, Conjugaison.Text, vbLf)
            If j = 0 Then Exit While
            position = j - 5
            Conjugaison.Select(position, 4)
            Conjugaison.SelectionColor = Color.Red
        End While
    End Sub
    Private Sub PasseSimple_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseSimple.Click
        ' These endings already include the "l", so they are appended to the full radical ("va" +
        ' "lus"). The padding is six characters, to match the j - 7 selection.
        Dim terminaison4() As String = {"lus   ", "lus   ", "lut   ", "lûmes ", "lûtes ", "lurent"}
        Dim Rpasse_simple As String = ""
        Dim passe_simple4 As String
        Dim radicalpasse_simple As String

        radicalpasse_simple = radical.Text.Substring(0, (Len(radical.Text) - 1))
        For i As Integer = 0 To 5
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And i = 0 Then
                passe_simple4 = pronom(6)
                Rpasse_simple = Rpasse_simple & passe_simple4 & vbTab & radical.Text & (terminaison4(i)) & vbCrLf
            Else : Rpasse_simple = Rpasse_simple & pronom(i) & vbTab & radical.Text & (terminaison4(i)) & vbCrLf
            End If
        Next
        Conjugaison.Text = Rpasse_simple
        Dim j As Integer = 1
        Dim position As Integer
        While j <> 0
            j = InStr(j + 1, Conjugaison.Text, vbLf)
            If j = 0 Then Exit While
            position = j - 7
            Conjugaison.Select(position, 6)
            Conjugaison.SelectionColor = Color.Red

        End While
    End Sub

    Private Sub PasseCompose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseCompose.Click
        Dim auxiliaire() As String = {"ai ", "as ", "a ", "avons ", "avez ", "ont "}
        ' The first row always uses the elided "j'", because every auxiliary in these compound
        ' tenses begins with a vowel.
        Dim ptherthomme() As String = {"j' 		", "tu 		", "il, elle, on ", "nous 	", "vous 	", "ils, elles 	"}
        Dim RPasse_Compose As String = ""
        Dim j As Integer = 1
        Dim lgchaine As Integer

        For i As Integer = 0 To 5
            RPasse_Compose = RPasse_Compose & ptherthomme(i) & vbTab & auxiliaire(i) & participe.Text & vbCrLf
        Next

        Conjugaison.Text = RPasse_Compose
        For ipc As Integer = 0 To 5
            ' Each auxiliary is searched for forward from just after the previous match, so rows
            ' must stay in person order. j - 1 turns the 1-based InStr result into the 0-based
            ' start that Select expects, and the length includes the trailing space.
            j = InStr(j + 1, Conjugaison.Text, auxiliaire(ipc))
            lgchaine = auxiliaire(ipc).Length
            Conjugaison.Select(j - 1, lgchaine)
            Conjugaison.SelectionColor = Color.Blue

        Next
    End Sub

    Private Sub PlusParfait_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PlusParfait.Click
        ' Imperfect forms of the auxiliary, giving the pluperfect; they are highlighted the same
        ' way as in the passé composé.
        Dim auxiliaire() As String = {"avais ", "avais ", "avait ", "avions ", "aviez ", "avaient "}
        Dim ptherthomme() As String = {"j' 		", "tu 		", "il, elle, on ", "nous 	", "vous 	", "ils, elles 	"}
        Dim RPlus_parfait As String = ""
        Dim j As Integer = 1
        Dim lgchaine As Integer

        For i As Integer = 0 To 5
            RPlus_parfait = RPlus_parfait & ptherthomme(i) & vbTab & auxiliaire(i) & participe.Text & vbCrLf
        Next

        Conjugaison.Text = RPlus_parfait

        For ipc As Integer = 0 To 5
            j = InStr(j + 1, Conjugaison.Text, auxiliaire(ipc))
            lgchaine = auxiliaire(ipc).Length
            Conjugaison.Select(j - 1, lgchaine)
            Conjugaison.SelectionColor = Color.Blue
        Next
    End Sub

    Private Sub PasseAnterieur_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseAnterieur.Click
        ' Passé simple forms of the auxiliary, giving the past anterior.
        Dim auxiliaire() As String = {"eus ", "eus ", "eut ", "eûmes ", "eûtes ", "eurent "}
        Dim ptherthomme() As String = {"j' 		", "tu 		", "il, elle, on ", "nous 	", "vous 	", "ils, elles 	"}
        Dim Rpasse_anterieur As String = ""
        Dim j As Integer = 1
        Dim lgchaine As Integer

        For i As Integer = 0 To 5
            Rpasse_anterieur = Rpasse_anterieur & ptherthomme(i) & vbTab & auxiliaire(i) & participe.Text & vbCrLf
        Next

        Conjugaison.Text = Rpasse_anterieur

        For ipc As Integer = 0 To 5
            j = InStr(j + 1, Conjugaison.Text, auxiliaire(ipc))
            lgchaine = auxiliaire(ipc).Length
            Conjugaison.Select(j - 1, lgchaine)
            Conjugaison.SelectionColor = Color.Blue
        Next
    End Sub

    Private Sub FuturAnterieur_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FuturAnterieur.Click
        ' Future forms of the auxiliary, giving the future anterior.
        Dim auxiliaire() As String = {"aurai ", "auras ", "aura ", "aurons ", "aurez ", "auront "}
        Dim ptherthomme() As String = {"j' 		", "tu 		", "il, elle, on ", "nous 	", "vous 	", "ils, elles 	"}
        Dim Rfutur_anterieur As String = ""
        Dim j As Integer = 1
        Dim lgchaine As Integer

        For i As Integer = 0 To 5
            Rfutur_anterieur = Rfutur_anterieur & ptherthomme(i) & vbTab & auxiliaire(i) & participe.Text & vbCrLf
        Next

        Conjugaison.Text = Rfutur_anterieur

        For ipc As Integer = 0 To 5
            j = InStr(j + 1, Conjugaison.Text, auxiliaire(ipc))
            lgchaine = auxiliaire(ipc).Length
            Conjugaison.Select(j - 1, lgchaine)
            Conjugaison.SelectionColor = Color.Blue
        Next
    End Sub

    Private Sub Verbes_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Verbes.SelectedIndexChanged
        infinitif.Text = Verbes.SelectedItem.ToString()
        ' Publishes the choice to the shared module, which the Activated handler and other forms
        ' read.
        ModuleTroisiemeGroupe.Aconjuguer = infinitif.Text
        ' Removes the last four letters of the infinitive. An infinitive shorter than four
        ' characters makes Substring throw.
        radical.Text = infinitif.Text.Substring(0, (Len(infinitif.Text) - 4))
        ' The participle is the radical plus "lu", e.g. "valu".
        participe.Text = radical.Text & "lu"
        premiereL = infinitif.Text.Substring(0, 1)
    End Sub

    Private Sub TroisiemeValoir_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        ' Re-derives everything from the shared value each time the form is activated, for example
        ' on returning from the subjunctive form. This overwrites whatever the text boxes held
        ' before.
        infinitif.Text = ModuleTroisiemeGroupe.Aconjuguer
        radical.Text = infinitif.Text.Substring(0, (Len(infinitif.Text) - 4))
        participe.Text = radical.Text & "lu"
        premiereL = infinitif.Text.Substring(0, 1)
    End Sub

    Private Sub BtnSubjonctif_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSubjonctif.Click
        ' Shows the default instance of the subjunctive form.
        TroisiemeValoirS.Show()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Closes the subjunctive form first, so it does not stay open after this form closes.
        TroisiemeValoirS.Close()
        Me.Close()
    End Sub
End Class
