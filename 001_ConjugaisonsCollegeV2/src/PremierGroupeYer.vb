''' <summary>
''' Conjugates a French first-group verb ending in -yer and shows the result in the Conjugaison rich
''' text box. Choosing a verb in the list, or activating the form, derives the radical, the past
''' participle and the first letter from the infinitive. Each tense button then builds the six
''' persons as text and colours part of every line. Simple tenses join a pronoun, the radical and a
''' fixed-width ending, and colour the ending red. Compound tenses join a pronoun, a form of avoir
''' and the participle, and colour the auxiliary blue. The tense handlers read radical, participe
''' and premiereL, so a selection or activation must set those first.
''' </summary>
Public Class PremierGroupeYer


#Region "Déclaration"
    ''' <summary>
    ''' First character of the infinitive. The tense handlers compare it with lowercase a, e, i, o,
    ''' u and é to decide whether je becomes j'. The comparison is case-sensitive, so an infinitive
    ''' starting with a capital vowel keeps je.
    ''' </summary>
    Dim premiereL As String
    ''' <summary>
    ''' Indices 0 to 5 are the six persons, padded with tabs so the conjugated forms line up in one
    ''' column. Index 6 is the elided j', which replaces index 0 before a vowel.
    ''' </summary>
    Dim pronom() As String = {"je " & ChrW(9) & ChrW(9), "tu " & ChrW(9) & ChrW(9), "il, elle, on ", "nous " & ChrW(9), "vous " & ChrW(9), "ils, elles " & ChrW(9), "j' " & ChrW(9) & ChrW(9)}
#End Region


    ''' <summary>
    ''' _____________________ Indicatif __________________________
    ''' </summary>
#Region "Indicatif"
    Private Sub present_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles present.Click
        Dim i As Integer
        Dim verbe As String = ""
        ' Each ending is padded with spaces to exactly four characters so the highlight loop below
        ' can select a fixed width. For example, radical "netto" gives "nettoie" and "nettoyons".
        Dim detailVerbe() As String = {"ie  ", "ies ", "ie  ", "yons", "yez ", "ient"}

        For i = 0 To 5
            ' Only the first person (i = 0) can elide. Every other line uses the pronoun at the
            ' same index as its ending.
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = ChrW(233)) And i = 0 Then
                verbe = verbe & pronom(6) & vbTab + radical.Text & detailVerbe(i) & vbNewLine
            Else
                verbe = verbe & pronom(i) & vbTab + radical.Text & detailVerbe(i) & vbNewLine
            End If

        Next
        Conjugaison.Text = verbe
        Dim votrepos As Integer = 1

        ' An Integer condition loops while it is nonzero. Starting at 1 makes the first search
        ' begin at position 2.
        Do While votrepos

            ' InStr returns the 1-based position p of the next line feed, or 0 once no more
            ' remain, which ends the loop.
            votrepos = InStr(votrepos + 1, Conjugaison.Text, vbLf, CompareMethod.Binary)

            If votrepos = 0 Then

                Exit Do
            Else

                ' The line feed sits at 0-based index p-1, so starting at p-5 with length 4 covers
                ' the four padded ending characters just before it. This arithmetic assumes each
                ' line break in Conjugaison.Text is a single LF character.
                Conjugaison.Select(votrepos - 5, 4)
                Conjugaison.SelectionColor = Color.Red

            End If

        Loop

    End Sub

    Private Sub imparfait_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imparfait.Click
        Dim i As Integer
        Dim verbe As String = ""
        ' Endings are padded to six characters, matching the Select(votrepos - 7, 6) below.
        Dim detailVerbe() As String = {"yais  ", "yais  ", "yait  ", "yions ", "yiez  ", "yaient"}
        For i = 0 To 5
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = ChrW(233)) And i = 0 Then
                verbe = verbe & pronom(6) & vbTab + radical.Text & detailVerbe(i) & vbNewLine
            Else
                verbe = verbe & pronom(i) & vbTab + radical.Text & detailVerbe(i) & vbNewLine
            End If
        Next
        Conjugaison.Text = verbe
        Dim votrepos As Integer = 1
        Do While votrepos
            votrepos = InStr(votrepos + 1, Conjugaison.Text, vbLf, CompareMethod.Binary)
            If votrepos = 0 Then
                Exit Do
            Else
                Conjugaison.Select(votrepos - 7, 6)
                Conjugaison.SelectionColor = Color.Red
            End If
        Loop
    End Sub

    Private Sub futur_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles futur.Click
        Dim i As Integer
        Dim verbe As String = ""
        Dim detailVerbe() As String = {"errai ", "erras ", "erra  ", "errons", "errez ", "erront"}
        Dim detailVerbe1() As String = {"ierai ", "ieras ", "iera  ", "ierons", "ierez ", "ieront"}
        Dim rad As String
        ' Only the exact radical "envo" takes the -err- stem. Dropping its last letter gives
        ' "env", so the first person reads "enverrai". Any other radical gets -ier-, so "netto"
        ' gives "nettoierai".
        If radical.Text = "envo" Then
            rad = radical.Text.Substring(0, radical.Text.Length - 1)
            For i = 0 To 5
                If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = ChrW(233)) And i = 0 Then
                    verbe = verbe & pronom(6) & vbTab + rad & detailVerbe(i) & vbNewLine
                Else
                    verbe = verbe & pronom(i) & vbTab + rad & detailVerbe(i) & vbNewLine
                End If
            Next
        Else
            For i = 0 To 5
                If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = ChrW(233)) And i = 0 Then
                    verbe = verbe & pronom(6) & vbTab + radical.Text & detailVerbe1(i) & vbNewLine
                Else
                    verbe = verbe & pronom(i) & vbTab + radical.Text & detailVerbe1(i) & vbNewLine
                End If
            Next
        End If
        Conjugaison.Text = verbe


        Dim votrepos As Integer = 1
        Do While votrepos
            votrepos = InStr(votrepos + 1, Conjugaison.Text, vbLf, CompareMethod.Binary)
            If votrepos = 0 Then
                Exit Do
            Else
                ' Both future tables are padded to six characters, so one highlight width serves
                ' either branch.
                Conjugaison.Select(votrepos - 7, 6)
                Conjugaison.SelectionColor = Color.Red
            End If
        Loop
    End Sub


    Private Sub imperatif_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imperatif.Click
        Dim i As Integer
        Dim verbe As String = ""
        ' The imperative has only three persons (tu, nous, vous) and no pronoun column, so elision
        ' never applies here.
        Dim detailVerbe() As String = {"ie  ", "yons", "yez "}

        For i = 0 To 2
            verbe = verbe & radical.Text & detailVerbe(i) & vbNewLine
        Next

        Conjugaison.Text = verbe

        Dim votrepos As Integer = 1

        Do While votrepos

            votrepos = InStr(votrepos + 1, Conjugaison.Text, vbLf, CompareMethod.Binary)

            If votrepos = 0 Then

                Exit Do
            Else

                Conjugaison.Select(votrepos - 5, 4)
                Conjugaison.SelectionColor = Color.Red

            End If

        Loop
    End Sub
    Private Sub PasseSimple_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseSimple.Click
        Dim i As Integer
        Dim verbe As String = ""
        ' Padded to six characters. "yèrent" already fills the width, which matches the
        ' six-character selection below.
        Dim detailVerbe() As String = {"yai   ", "yas   ", "ya    ", "yâmes ", "yâtes ", "yèrent"}

        For i = 0 To 5
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = ChrW(233)) And i = 0 Then
                verbe = verbe & pronom(6) & vbTab + radical.Text & detailVerbe(i) & vbNewLine
            Else
                verbe = verbe & pronom(i) & vbTab + radical.Text & detailVerbe(i) & vbNewLine
            End If
        Next
        Conjugaison.Text = verbe
        Dim votrepos As Integer = 1
        Do While votrepos
            votrepos = InStr(votrepos + 1, Conjugaison.Text, vbLf, CompareMethod.Binary)
            If votrepos = 0 Then
                Exit Do
            Else
                Conjugaison.Select(votrepos - 7, 6)
                Conjugaison.SelectionColor = Color.Red
            End If
        Loop

    End Sub

#End Region

    ''' <summary>
    '''_______________ Passé Composé   _________________________________________________
    ''' </summary>
    Private Sub PasseCompose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseCompose.Click
        Dim detailVerbe() As String = {"ai ", "as ", "a ", "avons ", "avez ", "ont "}
        ' This local array shadows the class field. The first person is always j' because every
        ' avoir form used here begins with a vowel.
        Dim pronom() As String = {"j' " & ChrW(9) & ChrW(9), "tu " & ChrW(9) & ChrW(9), "il, elle, on ", "nous " & ChrW(9), "vous " & ChrW(9), "ils, elles " & ChrW(9)}
        Dim verbe As String = ""
        Dim pos As Integer
        Dim nbeCaraVerbe As Integer
        Dim i As Integer
        For i = 0 To 5
            ' Each line is pronoun, tab, auxiliary with its trailing space, then the participle
            ' built from the selected verb.
            verbe = verbe & pronom(i) & vbTab + detailVerbe(i) + participe.Text & vbNewLine
        Next
        Conjugaison.Text = verbe
        pos = 1
        For i = 0 To 5
            ' Each search starts just after the previous match, so the auxiliaries are found in
            ' line order. The trailing space keeps a short form such as "a " from matching the
            ' start of a longer word.
            pos = InStr(pos + 1, Conjugaison.Text, detailVerbe(i), CompareMethod.Binary)
            nbeCaraVerbe = detailVerbe(i).Length
            ' InStr gives a 1-based position, while Select takes a 0-based start, hence pos - 1.
            Conjugaison.Select(pos - 1, nbeCaraVerbe)
            Conjugaison.SelectionColor = Color.Blue
        Next
    End Sub

    ''' <summary>
    '''_______________ Plus que parfait   _________________________________________________
    ''' </summary>
    Private Sub PlusParfait_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PlusParfait.Click
        ' "avais " appears on both the je and tu lines. Because the search below resumes at pos +
        ' 1, the second lookup skips the first line's match and lands on the tu line.
        Dim detailVerbe() As String = {"avais ", "avais ", "avait ", "avions ", "aviez ", "avaient "}
        Dim pronom() As String = {"j' " & ChrW(9) & ChrW(9), "tu " & ChrW(9) & ChrW(9), "il, elle, on ", "nous " & ChrW(9), "vous " & ChrW(9), "ils, elles " & ChrW(9)}
        Dim verbe As String = ""
        Dim pos As Integer
        Dim nbeCaraVerbe As Integer
        Dim i As Integer
        For i = 0 To 5
            verbe = verbe & pronom(i) & vbTab + detailVerbe(i) + participe.Text & vbNewLine
        Next
        Conjugaison.Text = verbe
        pos = 1
        For i = 0 To 5
            pos = InStr(pos + 1, Conjugaison.Text, detailVerbe(i), CompareMethod.Binary)
            nbeCaraVerbe = detailVerbe(i).Length
            Conjugaison.Select(pos - 1, nbeCaraVerbe)
            Conjugaison.SelectionColor = Color.Blue
        Next
    End Sub
    ''' <summary>
    '''_______________ Passé Antérieur   _________________________________________________
    ''' </summary>
    Private Sub PasseAnterieur_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseAnterieur.Click
        ' "eus " repeats for je and tu. The advancing search position is what keeps the two
        ' matches on separate lines.
        Dim detailVerbe() As String = {"eus ", "eus ", "eut ", "eûmes ", "eûtes ", "eurent "}
        Dim pronom() As String = {"j' " & ChrW(9) & ChrW(9), "tu " & ChrW(9) & ChrW(9), "il, elle, on ", "nous " & ChrW(9), "vous " & ChrW(9), "ils, elles " & ChrW(9)}
        Dim verbe As String = ""
        Dim pos As Integer
        Dim nbeCaraVerbe As Integer
        Dim i As Integer
        For i = 0 To 5
            verbe = verbe & pronom(i) & vbTab + detailVerbe(i) + participe.Text & vbNewLine
        Next
        Conjugaison.Text = verbe
        pos = 1
        For i = 0 To 5
            pos = InStr(pos + 1, Conjugaison.Text, detailVerbe(i), CompareMethod.Binary)
            nbeCaraVerbe = detailVerbe(i).Length
            Conjugaison.Select(pos - 1, nbeCaraVerbe)
            Conjugaison.SelectionColor = Color.Blue
        Next
    End Sub
    ''' <summary>
    '''_______________ Futur Antérieur   _________________________________________________
    ''' </summary>
    Private Sub FuturAnterieur_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FuturAnterieur.Click
        ' Same layout as the other compound tenses, using the future forms of avoir as the
        ' auxiliary.
        Dim detailVerbe() As String = {"aurai ", "auras ", "aura ", "aurons ", "aurez ", "auront "}
        Dim pronom() As String = {"j' " & ChrW(9) & ChrW(9), "tu " & ChrW(9) & ChrW(9), "il, elle, on ", "nous " & ChrW(9), "vous " & ChrW(9), "ils, elles " & ChrW(9)}
        Dim verbe As String = ""
        Dim pos As Integer
        Dim nbeCaraVerbe As Integer
        Dim i As Integer
        For i = 0 To 5
            verbe = verbe & pronom(i) & vbTab + detailVerbe(i) + participe.Text & vbNewLine
        Next
        Conjugaison.Text = verbe
        pos = 1
        For i = 0 To 5
            pos = InStr(pos + 1, Conjugaison.Text, detailVerbe(i), CompareMethod.Binary)
            nbeCaraVerbe = detailVerbe(i).Length
            Conjugaison.Select(pos - 1, nbeCaraVerbe)
            Conjugaison.SelectionColor = Color.Blue
        Next
    End Sub
    ''' <summary>
    ''' _______________________________       Conjugaison    __________________________________
    ''' </summary>
    Private Sub Verbes_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Verbes.SelectedIndexChanged
        ' Surrounding spaces in the list item are removed so the Substring arithmetic below counts
        ' only the letters of the verb.
        infinitif.Text = Verbes.SelectedItem.ToString.Trim(" "c)
        ' Kept in AconjuguerG1 so the Activated handler can rebuild the same state when the form
        ' regains focus.
        AconjuguerG1 = infinitif.Text
        ' Drops the last three letters ("yer"): "nettoyer" gives "netto". The infinitive must be
        ' at least three characters long.
        radical.Text = infinitif.Text.Substring(0, Len(infinitif.Text) - 3)
        ' Radical plus "y" and é: "netto" gives "nettoyé", the participle used by the compound
        ' tenses.
        participe.Text = radical.Text & "y" & ChrW(233)
        premiereL = infinitif.Text.Substring(0, 1)
    End Sub

    Private Sub PremierGroupeYer_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' Rebuilds infinitive, radical, participle and first letter from AconjuguerG1 each time
        ' the form is activated, using the same derivation as the list handler.
        infinitif.Text = AconjuguerG1
        radical.Text = infinitif.Text.Substring(0, Len(infinitif.Text) - 3)
        participe.Text = radical.Text & "y" & ChrW(233)
        premiereL = infinitif.Text.Substring(0, 1)
    End Sub

    Private Sub BtnSubjonctif_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSubjonctif.Click
        ' The subjunctive is shown on the separate PremierGroupeYerS form.
        PremierGroupeYerS.Show()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Closes the subjunctive form as well, so it does not remain open after this form closes.
        PremierGroupeYerS.Close()
        Me.Close()
    End Sub

End Class
