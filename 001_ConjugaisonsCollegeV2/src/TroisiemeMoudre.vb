''' <summary>
''' Conjugates the verbs of one group into a rich text box, one button per tense, and colours the
''' part that changes. Choosing a verb in Verbes, or activating the form with the Aconjuguer value,
''' derives three fields from the infinitive: the radical by dropping its last three letters, the
''' participle by adding "lu", and premiereL from its first letter. The tense handlers read these
''' fields, so one of those two events must run before any tense button is used. Simple tenses build
''' pronoun, tab, radical and ending per line, then colour the endings red by walking the line
''' breaks. Compound tenses build pronoun, auxiliary and participle per line, then colour each
''' auxiliary blue by searching for it. A separate subjunctive form is opened and closed from here.
''' </summary>
Public Class TroisiemeMoudre
    Private premiereL As String
    ''' <summary>
    ''' Index 6 holds the elided "j'", which the simple tenses use in place of "je" when the
    ''' infinitive starts with a vowel.
    ''' </summary>
    Dim pronom() As String = {"je 		", "tu 		", "il, elle, on ", "nous 	", "vous 	", "ils, elles 	", "j' 		"}
    Private Sub present_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles present.Click
        Dim i As Integer
        ' Each ending is padded with spaces to four characters, because the colouring loop below
        ' selects a fixed width just before each line break.
        Dim terminaisons() As String = {"ds  ", "ds  ", "d   ", "lons", "lez ", "lent"}
        Dim chaine As String = ""
        For i = 0 To 5
            ' Only the first-person singular line switches to "j'". The vowel test covers a, e, i,
            ' o, u and é, applied to the first letter of the infinitive.
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And i = 0 Then
                chaine = chaine & pronom(6) & vbTab & radical.Text & terminaisons(i) & vbNewLine
            Else
            chaine = chaine & pronom(i) & vbTab & radical.Text & terminaisons(i) & vbNewLine
            End If
        Next
        Conjugaison.Text = chaine

        ' InStr is 1-based and returns 0 when no further line feed exists, which ends the loop.
        ' For a line feed at position p, Select(p - 5, 4) covers the four characters just before
        ' it, provided each line break counts as one character in the control's text. With radical
        ' "mou", for example, the first line ends in "mouds  ", and the red selection is "ds  ".
        Dim index = 1
        While index <> 0
            index = InStr(index + 1, Conjugaison.Text, Chr(10))
            If index = 0 Then Exit While
            Conjugaison.Select(index - 5, 4)
            Conjugaison.SelectionColor = Color.Red
        End While
    End Sub

    Private Sub imparfait_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imparfait.Click
        Dim i As Integer
        ' These are six-character endings, matching the width that Select(index - 7, 6) colours
        ' below.
        Dim terminaisons() As String = {"lais  ", "lais  ", "lait  ", "lions ", "liez  ", "laient"}
        Dim chaine As String = ""
        For i = 0 To 5
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And i = 0 Then
                chaine = chaine & pronom(6) & vbTab & radical.Text & terminaisons(i) & vbNewLine
            Else
            chaine = chaine & pronom(i) & vbTab & radical.Text & terminaisons(i) & vbNewLine
            End If
        Next
        Conjugaison.Text = chaine

        Dim index = 1
        While index <> 0
            index = InStr(index + 1, Conjugaison.Text, Chr(10))
            If index = 0 Then Exit While
            Conjugaison.Select(index - 7, 6)
            Conjugaison.SelectionColor = Color.Red
        End While
    End Sub

    Private Sub futur_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles futur.Click
        Dim i As Integer
        ' These are five-character endings, matching Select(index - 6, 5) below.
        Dim terminaisons() As String = {"drai ", "dras ", "dra  ", "drons", "drez ", "dront"}
        Dim chaine As String = ""
        For i = 0 To 5
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And i = 0 Then
                chaine = chaine & pronom(6) & vbTab & radical.Text & terminaisons(i) & vbNewLine
            Else
            chaine = chaine & pronom(i) & vbTab & radical.Text & terminaisons(i) & vbNewLine
            End If
        Next
        Conjugaison.Text = chaine

        Dim index = 1
        While index <> 0
            index = InStr(index + 1, Conjugaison.Text, Chr(10))
            If index = 0 Then Exit While
            Conjugaison.Select(index - 6, 5)
            Conjugaison.SelectionColor = Color.Red
        End While
    End Sub

    Private Sub imperatif_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imperatif.Click
        Dim i As Integer
        ' The imperative has three forms and no pronouns, so each line holds only the radical and
        ' the ending. The selection below reuses the four-character width of the present.
        Dim terminaisons() As String = {"ds  ", "lons", "lez "}
        Dim chaine As String = ""
        For i = 0 To 2
            chaine = chaine & radical.Text & terminaisons(i) & vbNewLine
        Next
        Conjugaison.Text = chaine

        Dim index = 1
        While index <> 0
            index = InStr(index + 1, Conjugaison.Text, Chr(10))
            If index = 0 Then Exit While
            Conjugaison.Select(index - 5, 4)
            Conjugaison.SelectionColor = Color.Red
        End While
    End Sub

    Private Sub PasseSimple_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseSimple.Click
        Dim i As Integer
        ' These are six-character endings; the colouring uses the same width-6 selection as the
        ' imperfect.
        Dim terminaisons() As String = {"lus   ", "lus   ", "lut   ", "lûmes ", "lûtes ", "lurent"}
        Dim radicalR As String = radical.Text.Substring(0, Len(radical.Text) - 1)
        Dim chaine As String = ""
        For i = 0 To 5
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And i = 0 Then
                chaine = chaine & pronom(6) & vbTab & radical.Text & terminaisons(i) & vbNewLine
            Else
            chaine = chaine & pronom(i) & vbTab & radical.Text & terminaisons(i) & vbNewLine
            End If
        Next
        Conjugaison.Text = chaine

        Dim index = 1
        While index <> 0
            index = InStr(index + 1, Conjugaison.Text, Chr(10))
            If index = 0 Then Exit While
            Conjugaison.Select(index - 7, 6)
            Conjugaison.SelectionColor = Color.Red
        End While
    End Sub

    Private Sub PasseCompose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PasseCompose.Click
        Dim compose() As String = {"ai ", "as ", "a ", "avons ", "avez ", "ont "}
        Dim i As Integer
        Dim index As Integer
        Dim lg As Integer
        ' This local pronoun list starts with "j'", since each auxiliary form in these compound
        ' tenses begins with a vowel.
        Dim pronoms() As String = {"j' 		", "tu 		", "il, elle, on ", "nous 	", "vous 	", "ils, elles 	"}
        Dim chaine As String = ""
        For i = 0 To 5
            chaine = chaine & pronoms(i) & vbTab & compose(i) & participe.Text & vbNewLine
        Next
        Conjugaison.Text = chaine
        index = 1
        i = 0
        ' Each search starts one past the previous match, so the auxiliaries are found in line
        ' order. A repeated form, such as "avais " in the plus-que-parfait, therefore matches the
        ' second line instead of the first one again. Select(index - 1, lg) turns the 1-based
        ' InStr position into a 0-based selection start.
        Do
            index = InStr(index + 1, Conjugaison.Text, compose(i))
            lg = compose(i).Length
            Conjugaison.Select(index - 1, lg)
            Conjugaison.SelectionColor = Color.Blue
            i += 1
        Loop While i <= 5
    End Sub

    Private Sub PlusParfait_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PlusParfait.Click
        ' This handler builds and highlights the text the same way as PasseCompose, using the
        ' imperfect forms of the auxiliary.
        Dim compose() As String = {"avais ", "avais ", "avait ", "avions ", "aviez ", "avaient "}
        Dim i As Integer
        Dim index As Integer
        Dim lg As Integer
        Dim pronoms() As String = {"j' 		", "tu 		", "il, elle, on ", "nous 	", "vous 	", "ils, elles 	"}
        Dim chaine As String = ""
        For i = 0 To 5
            chaine = chaine & pronoms(i) & vbTab & compose(i) & participe.Text & vbNewLine
        Next
        Conjugaison.Text = chaine
        index = 1
        i = 0
        Do
            index = InStr(index + 1, Conjugaison.Text, compose(i))
            lg = compose(i).Length
            Conjugaison.Select(index - 1, lg)
            Conjugaison.SelectionColor = Color.Blue
            i += 1
        Loop While i <= 5
    End Sub

    Private Sub PasseAnterieur_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PasseAnterieur.Click
        ' This handler builds and highlights the text the same way as PasseCompose, using the
        ' simple past forms of the auxiliary.
        Dim compose() As String = {"eus ", "eus ", "eut ", "eûmes ", "eûtes ", "eurent "}
        Dim i As Integer
        Dim index As Integer
        Dim lg As Integer
        Dim pronoms() As String = {"j' 		", "tu 		", "il, elle, on ", "nous 	", "vous 	", "ils, elles 	"}
        Dim chaine As String = ""
        For i = 0 To 5
            chaine = chaine & pronoms(i) & vbTab & compose(i) & participe.Text & vbNewLine
        Next
        Conjugaison.Text = chaine
        index = 1
        i = 0
        Do
            index = InStr(index + 1, Conjugaison.Text, compose(i))
            lg = compose(i).Length
            Conjugaison.Select(index - 1, lg)
            Conjugaison.SelectionColor = Color.Blue
            i += 1
        Loop While i <= 5
    End Sub

    Private Sub FuturAnterieur_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FuturAnterieur.Click
        ' This handler builds and highlights the text the same way as PasseCompose, using the
        ' future forms of the auxiliary.
        Dim compose() As String = {"aurai ", "auras ", "aura ", "aurons ", "aurez ", "auront "}
        Dim i As Integer
        Dim index As Integer
        Dim lg As Integer
        Dim pronoms() As String = {"j' 		", "tu 		", "il, elle, on ", "nous 	", "vous 	", "ils, elles 	"}
        Dim chaine As String = ""
        For i = 0 To 5
            chaine = chaine & pronoms(i) & vbTab & compose(i) & participe.Text & vbNewLine
        Next
        Conjugaison.Text = chaine
        index = 1
        i = 0
        Do
            index = InStr(index + 1, Conjugaison.Text, compose(i))
            lg = compose(i).Length
            Conjugaison.Select(index - 1, lg)
            Conjugaison.SelectionColor = Color.Blue
            i += 1
        Loop While i <= 5
    End Sub

    Private Sub Verbes_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Verbes.SelectedIndexChanged
        infinitif.Text = Verbes.SelectedItem.ToString()
        ' Storing the choice in Aconjuguer lets the Activated handler restore the same verb when
        ' the form regains focus.
        Aconjuguer = infinitif.Text
        ' For example, the infinitive "moudre" (six letters) gives the radical "mou" (length 6 -
        ' 3), the participle "moulu" and premiereL "m". An infinitive shorter than three
        ' characters makes Substring throw.
        radical.Text = infinitif.Text.Substring(0, Len(infinitif.Text) - 3)
        participe.Text = radical.Text & "lu"
        premiereL = infinitif.Text.Substring(0, 1)
    End Sub

    Private Sub TroisiemeMoudre_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' This handler re-derives the same fields as Verbes_SelectedIndexChanged, starting from
        ' Aconjuguer, so the two derivations must be kept in step.
        infinitif.Text = Aconjuguer
        radical.Text = infinitif.Text.Substring(0, Len(infinitif.Text) - 3)
        participe.Text = radical.Text & "lu"
        premiereL = infinitif.Text.Substring(0, 1)
    End Sub

    Private Sub BtnSubjonctif_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSubjonctif.Click
        ' This shows the default instance of TroisiemeMoudreS alongside this form.
        TroisiemeMoudreS.Show()
    End Sub


    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' The subjunctive form is closed together with this one.
        TroisiemeMoudreS.Close()
        Me.Close()
    End Sub
End Class
