''' <summary>
''' Shows French conjugations for a selected verb, built by appending fixed endings to the
''' infinitive minus its last five letters, and colors the changing part of each line. The
''' infinitive is shared through ModuleTroisiemeGroupe.Aconjuguer. The list-selection and Activated
''' handlers both derive from it the radical, the participle and premiereL, and every button handler
''' reads those values. Simple-tense buttons write pronoun, tab, radical and a fixed-width ending
''' for each person, then color the last characters of each line red. Compound-tense buttons write
''' pronoun, auxiliary form and participle, then find each auxiliary in turn and color it blue.
''' </summary>
Public Class TroisièmeBouillirS
    ''' <summary>
    ''' First character of the infinitive; it decides whether the first person uses the elided
    ''' pronoun. Both loading handlers set it, so it follows whichever infinitive was loaded last.
    ''' </summary>
    Dim premiereL As String

    Private Sub present_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles present.Click
        Dim ii As Integer
        Dim semiPasséV As String()
        Dim terdE As String
        Dim PronomC() As String

        ' Every ending is padded to exactly seven characters, so the last seven characters of each
        ' line are always the ending; the red highlighting below depends on this width.
        semiPasséV = New String() {"ille   ", "illes  ", "ille   ", "illions", "illiez ", "illent "}
        ' Tabs pad the pronouns into a column; index 6 is the elided first-person form, used
        ' instead of index 0 when the radical starts with a vowel.
        PronomC = New String() {"que je 		", "que tu 		", "qu'il, elle, on ", "que nous 	", "que vous 	", "qu'ils, elles 	", "que j' 		"}
        terdE = ""
        For ii = 0 To 5 'six personnes concernées (subjonctif présent)
            ' Only the first person elides, and only these six lowercase letters trigger it; any
            ' other first letter keeps "que je".
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And ii = 0 Then
                terdE = terdE + PronomC(6) + vbTab + radical.Text + semiPasséV(ii) + vbCrLf
            Else
                terdE = terdE + PronomC(ii) + vbTab + radical.Text + semiPasséV(ii) + vbCrLf
            End If
        Next
        Conjugaison.Text = terdE

        ii = 1
        While ii <> 0
            ' InStr is 1-based, so a line feed found at position p sits at 0-based index p-1;
            ' starting each search one past the previous hit moves the loop to the next line, and
            ' InStr returns 0 after the last line, which ends the loop.
            ii = InStr(ii + 1, Conjugaison.Text, vbLf)
            If ii = 0 Then Exit While
            ' Example: with the first line feed at position 24, Select(16, 7) colors indices 16 to
            ' 22, the seven padded ending characters just before it. This assumes each line ends
            ' with a single line-feed character in the control's text.
            Conjugaison.Select(ii - 8, 7)
            Conjugaison.SelectionColor = Color.Red
        End While
    End Sub

    Private Sub imparfait_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imparfait.Click
        Dim ii As Integer
        Dim semiPasséV As String()
        Dim terdE As String
        Dim PronomC() As String

        ' These endings are padded to ten characters, which is why the highlight below uses an
        ' offset of 11 and a length of 10 instead of 8 and 7.
        semiPasséV = New String() {"illisse   ", "illisses  ", "illît     ", "illissions", "illissiez ", "illissent "}
        PronomC = New String() {"que je 		", "que tu 		", "qu'il, elle, on ", "que nous 	", "que vous 	", "qu'ils, elles 	", "que j' 		"}
        terdE = ""
        For ii = 0 To 5 'six personnes concernées par le semi passé (subjonctif)
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And ii = 0 Then
                terdE = terdE + PronomC(6) + vbTab + radical.Text + semiPasséV(ii) + vbCrLf
            Else
                terdE = terdE + PronomC(ii) + vbTab + radical.Text + semiPasséV(ii) + vbCrLf
            End If
        Next
        Conjugaison.Text = terdE

        ii = 1
        While ii <> 0
            ii = InStr(ii + 1, Conjugaison.Text, vbLf)
            If ii = 0 Then Exit While
            Conjugaison.Select(ii - 11, 10)
            Conjugaison.SelectionColor = Color.Red
        End While
    End Sub

    Private Sub Passe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Passe.Click
        Dim ii As Integer
        Dim subjonctifV As String()
        Dim terdE As String
        Dim PronomC() As String
        Dim longueur As Integer, subj As Integer

        subjonctifV = New String() {"aie ", "aies ", "ait ", "ayons ", "ayez ", "aient "}
        ' The first pronoun is always elided here, because every auxiliary form begins with a
        ' vowel, so no premiereL check is needed.
        PronomC = New String() {"que j' 		", "que tu 		", "qu'il, elle, on ", "que nous 	", "que vous 	", "qu'ils, elles 	"}
        terdE = ""


        For ii = 0 To 5
            terdE = terdE + PronomC(ii) + vbTab + subjonctifV(ii) + participe.Text + vbCrLf
        Next

        Conjugaison.Text = terdE
        ii = 1
        For subj = 0 To 5
            ' Each search starts just after the previous match, so the six forms are found in line
            ' order, one per line.
            ii = InStr(ii + 1, Conjugaison.Text, subjonctifV(subj), CompareMethod.Binary)
            longueur = subjonctifV(subj).Length
            ' The selection covers the auxiliary and its trailing space, but not the participle.
            Conjugaison.Select(ii - 1, longueur)
            Conjugaison.SelectionColor = Color.Blue
        Next
    End Sub

    Private Sub PlusParfait_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PlusParfait.Click
        Dim ii As Integer
        Dim subjonctifV As String()
        Dim terdE As String
        Dim PronomC() As String
        Dim longueur As Integer, subj As Integer

        ' The trailing space stops "eusse " from matching inside "eusses".
        subjonctifV = New String() {"eusse ", "eusses ", "eût ", "eussions ", "eussiez ", "eussent "}
        PronomC = New String() {"que j' 		", "que tu 		", "qu'il, elle, on ", "que nous 	", "que vous 	", "qu'ils, elles 	"}
        terdE = ""


        For ii = 0 To 5
            terdE = terdE + PronomC(ii) + vbTab + subjonctifV(ii) + participe.Text + vbCrLf
        Next

        Conjugaison.Text = terdE
        ii = 1
        For subj = 0 To 5
            ii = InStr(ii + 1, Conjugaison.Text, subjonctifV(subj), CompareMethod.Binary)
            longueur = subjonctifV(subj).Length
            Conjugaison.Select(ii - 1, longueur)
            Conjugaison.SelectionColor = Color.Blue
        Next
    End Sub

    Private Sub presentC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles presentC.Click
        Dim ii As Integer
        Dim semiPasséV As String()
        Dim terdE As String
        Dim PronomC() As String

        ' Padded to ten characters like the imperfect subjunctive endings, so the same offsets 11
        ' and 10 apply.
        semiPasséV = New String() {"illirais  ", "illirais  ", "illirait  ", "illirions ", "illiriez  ", "illiraient"}
        PronomC = New String() {"je 		", "tu 		", "il, elle, on ", "nous 	", "vous 	", "ils, elles 	", "j' 		"}
        terdE = ""
        For ii = 0 To 5 'six personnes concernées (conditionnel présent)
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And ii = 0 Then
                terdE = terdE + PronomC(6) + vbTab + radical.Text + semiPasséV(ii) + vbCrLf
            Else
                terdE = terdE + PronomC(ii) + vbTab + radical.Text + semiPasséV(ii) + vbCrLf
            End If
        Next
        Conjugaison.Text = terdE

        ii = 1
        While ii <> 0
            ii = InStr(ii + 1, Conjugaison.Text, vbLf)
            If ii = 0 Then Exit While
            Conjugaison.Select(ii - 11, 10)
            Conjugaison.SelectionColor = Color.Red
        End While
    End Sub

    Private Sub PasseC1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseC1.Click
        Dim ii As Integer
        Dim subjonctifV As String()
        Dim terdE As String
        Dim PronomC() As String
        Dim longueur As Integer, subj As Integer

        ' "aurais " appears twice; because the search resumes after the first hit, the second
        ' search finds the copy on the "tu" line.
        subjonctifV = New String() {"aurais ", "aurais ", "aurait ", "aurions ", "auriez ", "auraient "}
        PronomC = New String() {"j' 		", "tu 		", "il, elle, on ", "nous 	", "vous 	", "ils, elles 	"}
        terdE = ""


        For ii = 0 To 5
            terdE = terdE + PronomC(ii) + vbTab + subjonctifV(ii) + participe.Text + vbCrLf
        Next

        Conjugaison.Text = terdE
        ii = 1
        For subj = 0 To 5
            ii = InStr(ii + 1, Conjugaison.Text, subjonctifV(subj), CompareMethod.Binary)
            longueur = subjonctifV(subj).Length
            Conjugaison.Select(ii - 1, longueur)
            Conjugaison.SelectionColor = Color.Blue
        Next
    End Sub

    Private Sub PasseC2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseC2.Click
        Dim ii As Integer
        Dim subjonctifV As String()
        Dim terdE As String
        Dim PronomC() As String
        Dim longueur As Integer, subj As Integer

        ' Same auxiliary forms as PlusParfait, but with plain pronouns.
        subjonctifV = New String() {"eusse ", "eusses ", "eût ", "eussions ", "eussiez ", "eussent "}
        PronomC = New String() {"j' 		", "tu 		", "il, elle, on ", "nous 	", "vous 	", "ils, elles 	"}
        terdE = ""


        For ii = 0 To 5
            terdE = terdE + PronomC(ii) + vbTab + subjonctifV(ii) + participe.Text + vbCrLf
        Next

        Conjugaison.Text = terdE
        ii = 1
        For subj = 0 To 5
            ii = InStr(ii + 1, Conjugaison.Text, subjonctifV(subj), CompareMethod.Binary)
            longueur = subjonctifV(subj).Length
            Conjugaison.Select(ii - 1, longueur)
            Conjugaison.SelectionColor = Color.Blue
        Next
    End Sub

    Private Sub Verbes_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Verbes.SelectedIndexChanged
        infinitif.Text = Verbes.SelectedItem.ToString
        ModuleTroisiemeGroupe.Aconjuguer = infinitif.Text
        ' Example: "bouillir" has 8 letters, so the radical is "bou". An infinitive shorter than
        ' five characters makes Substring throw, and an empty one also fails at the first-letter
        ' step.
        radical.Text = infinitif.Text.Substring(0, Len(infinitif.Text) - 5)
        ' Example: radical "bou" gives the participle "bouilli".
        participe.Text = radical.Text + "illi"
        premiereL = infinitif.Text.Substring(0, 1)
    End Sub

    Private Sub TroisiemeBouillirS_Activated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' Runs each time the form becomes active, reloading from the shared module variable so the
        ' form shows whatever infinitive was stored there last.
        infinitif.Text = ModuleTroisiemeGroupe.Aconjuguer
        radical.Text = infinitif.Text.Substring(0, Len(infinitif.Text) - 5)
        participe.Text = radical.Text + "illi"
        premiereL = infinitif.Text.Substring(0, 1)
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Closes the other form's default instance before closing this one, so both windows go
        ' away together.
        My.Forms.TroisiemeBouillir.Close() 'fermer le formulaire
        Me.Close()
    End Sub
End Class
