''' <summary>
''' Shows the subjunctive and conditional tables for a verb whose infinitive loses its last five
''' characters to give a stem. The Activated handler reads Aconjuguer, derives the stem, the past
''' participle and the first letter, and stores them in the form's controls and field. Each tense
''' button then builds the table as text in Conjugaison and colours its endings. Simple tenses glue
''' the stem to a padded ending and colour a fixed-width slice before each line break. Compound
''' tenses put an auxiliary before the participle, add agreement endings and colour each auxiliary
''' found by searching.
''' </summary>
Public Class TroisiemeMourirS

    ''' <summary>
    ''' First character of the infinitive, set in the Activated handler; the simple-tense handlers
    ''' compare it case-sensitively with a, e, i, o, u and é to choose the elided "que j' " pronoun.
    ''' </summary>
    Dim premiereL As String

    Private Sub present_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles present.Click
        ' Every ending is padded with spaces to 7 characters, because the colouring loop below
        ' selects a fixed 7 characters per line; with stem "m" the first line reads "meure".
        Dim terminaison() As String = {"eure   ", "eures  ", "eure   ", "ourions", "ouriez ", "eurent "}
        ' Index 6 holds the elided form, so the loop's index y can run 0 to 5 for the normal
        ' persons.
        Dim pronom() As String = {"que je " & vbTab & vbTab, "que tu " & vbTab & vbTab, "qu'il, elle, on ", "que nous " & vbTab, "que vous " & vbTab, "qu'ils, elles " & vbTab, "que j' " & vbTab & vbTab}
        Dim x As String, y As Integer
        x = ""
        For y = 0 To 5
            ' Only the first person singular is elided, and only when the verb starts with one of
            ' the listed lowercase vowels.
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And y = 0 Then
                x = x & pronom(6) & vbTab & radical.Text & terminaison(y) & vbNewLine
            Else
                x = x & pronom(y) & vbTab & radical.Text & terminaison(y) & vbNewLine
            End If
        Next
        Conjugaison.Text = x

        'Mise en rouge du subjonctif
        Dim somme As Integer = 1
        ' somme begins at 1, so the first search starts at character 2; each later search starts
        ' just after the previous line break, and InStr returning 0 after the last line ends the
        ' loop.
        While somme <> 0
            somme = InStr(somme + 1, Conjugaison.Text, vbLf)
            If somme = 0 Then
                Exit While
            End If
            ' InStr is 1-based, so the break sits at 0-based index somme-1; starting at somme-8
            ' selects the 7 characters just before it, the padded ending, provided each line break
            ' in the control's text is the single LF character.
            Conjugaison.Select(somme - 8, 7)
            Conjugaison.SelectionColor = Color.Red
        End While
    End Sub

    Private Sub imparfait_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imparfait.Click
        ' Endings padded to 10 characters to match the 10-character selection below.
        Dim terminaison() As String = {"ourusse   ", "ourusses  ", "ourût     ", "ourussions", "ourussiez ", "ourussent "}
        Dim pronom() As String = {"que je " & vbTab & vbTab, "que tu " & vbTab & vbTab, "qu'il, elle, on ", "que nous " & vbTab, "que vous " & vbTab, "qu'ils, elles " & vbTab, "que j' " & vbTab & vbTab}
        Dim x As String, y As Integer
        x = ""
        For y = 0 To 5
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And y = 0 Then
                x = x & pronom(6) & vbTab & radical.Text & terminaison(y) & vbNewLine
            Else
                x = x & pronom(y) & vbTab & radical.Text & terminaison(y) & vbNewLine
            End If
        Next
        Conjugaison.Text = x

        'Mise en rouge du subjonctif
        Dim somme As Integer = 1
        While somme <> 0
            somme = InStr(somme + 1, Conjugaison.Text, vbLf)
            If somme = 0 Then
                Exit While
            End If

            ' Same arithmetic as the present: 10 characters ending just before the line break.
            Conjugaison.Select(somme - 11, 10)

            Conjugaison.SelectionColor = Color.Red
        End While
    End Sub

    Private Sub Passe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Passe.Click
        ' Eight entries instead of six, one per pronoun below, so that masculine and feminine
        ' forms can get different agreement on the participle.
        Dim terminaison() As String = {"sois   ", "sois   ", "soit   ", "soit   ", "soyons ", "soyez  ", "soient ", "soient "}
        Dim pronom() As String = {"que je " & vbTab, "que tu " & vbTab, "qu'il, qu'on ", "qu'elle" & vbTab, "que nous ", "que vous ", "qu'ils " & vbTab, "qu'elles " & vbTab}
        Dim x As String, y As Integer
        x = ""
        For y = 0 To 2
            x = x & pronom(y) & vbTab & terminaison(y) & participe.Text & vbNewLine
        Next
        x = x & pronom(3) & vbTab & terminaison(3) & participe.Text & "e" & vbNewLine
        For y = 4 To 6
            x = x & pronom(y) & vbTab & terminaison(y) & participe.Text & "s" & vbNewLine
        Next
        x = x & pronom(7) & vbTab & terminaison(7) & participe.Text & "es" & vbNewLine
        Conjugaison.Text = x

        'Mise en bleu du subjonctif
        Dim somme As Integer = 1, longueur As Integer
        ' The endings are searched in table order, each search starting one past the previous
        ' match, so a repeated auxiliary such as "soit   " is found on its second line rather than
        ' the first.
        For y = 0 To 7
            somme = InStr(somme + 1, Conjugaison.Text, terminaison(y))
            longueur = terminaison(y).Length
            ' Subtracting 1 turns InStr's 1-based position into the 0-based start that Select
            ' expects, and the length covers the auxiliary with its trailing spaces.
            Conjugaison.Select(somme - 1, longueur)
            Conjugaison.SelectionColor = Color.Blue
        Next

    End Sub

    Private Sub PlusParfait_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PlusParfait.Click
        ' Same construction and colouring as the passé, with the imperfect subjunctive of être as
        ' auxiliary; the shorter padding does not matter because the colouring searches for text
        ' instead of using fixed offsets.
        Dim terminaison() As String = {"fusse ", "fusses ", "fût ", "fût ", "fussions ", "fussiez ", "fussent ", "fussent "}
        Dim pronom() As String = {"que je " & vbTab, "que tu " & vbTab, "qu'il, qu'on ", "qu'elle" & vbTab, "que nous ", "que vous ", "qu'ils " & vbTab, "qu'elles " & vbTab}
        Dim x As String, y As Integer
        x = ""
        For y = 0 To 2
            x = x & pronom(y) & vbTab & terminaison(y) & participe.Text & vbNewLine
        Next
        x = x & pronom(3) & vbTab & terminaison(3) & participe.Text & "e" & vbNewLine
        For y = 4 To 6
            x = x & pronom(y) & vbTab & terminaison(y) & participe.Text & "s" & vbNewLine
        Next
        x = x & pronom(7) & vbTab & terminaison(7) & participe.Text & "es" & vbNewLine
        Conjugaison.Text = x

        'Mise en bleu du subjonctif
        Dim somme As Integer = 1, longueur As Integer
        For y = 0 To 7
            somme = InStr(somme + 1, Conjugaison.Text, terminaison(y))
            longueur = terminaison(y).Length
            Conjugaison.Select(somme - 1, longueur)
            Conjugaison.SelectionColor = Color.Blue
        Next

    End Sub

    Private Sub presentC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles presentC.Click
        ' Conditional endings padded to 9 characters for the 9-character selection further down;
        ' these pronouns have no "que".
        Dim terminaison() As String = {"ourrais  ", "ourrais  ", "ourrait  ", "ourrions ", "ourriez  ", "ourraient"}
        Dim pronom() As String = {"je " & vbTab & vbTab, "tu " & vbTab & vbTab, "il, elle, on ", "nous " & vbTab, "vous " & vbTab, "ils, elles " & vbTab, "j' " & vbTab & vbTab}
        Dim x As String, y As Integer
        x = ""
        For y = 0 To 5
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And y = 0 Then
                x = x & pronom(6) & vbTab & radical.Text & terminaison(y) & vbNewLine
            Else
                x = x & pronom(y) & vbTab & radical.Text & terminaison(y) & vbNewLine
            End If
        Next
        Conjugaison.Text = x

        'Mise en rouge du conditionnel
        Dim somme As Integer = 1
        While somme <> 0
            somme = InStr(somme + 1, Conjugaison.Text, vbLf)
            If somme = 0 Then
                Exit While
            End If
            ' 9 characters ending just before each line break, the width of the padded endings.
            Conjugaison.Select(somme - 10, 9)
            Conjugaison.SelectionColor = Color.Red
        End While
    End Sub

    Private Sub PasseC1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseC1.Click
        ' The present conditional of être as auxiliary, coloured by the same ordered search as the
        ' subjunctive compound tenses.
        Dim terminaison() As String = {"serais ", "serais ", "serait ", "serait ", "serions ", "seriez ", "seraient ", "seraient "}
        Dim pronom() As String = {"je " & vbTab & vbTab, "tu " & vbTab & vbTab, "il, on " & vbTab, "elle " & vbTab & vbTab, "nous " & vbTab, "vous " & vbTab, "ils " & vbTab & vbTab, "elles " & vbTab}
        Dim x As String, y As Integer
        x = ""
        For y = 0 To 2
            x = x & pronom(y) & vbTab & terminaison(y) & participe.Text & vbNewLine
        Next
        x = x & pronom(3) & vbTab & terminaison(3) & participe.Text & "e" & vbNewLine
        For y = 4 To 6
            x = x & pronom(y) & vbTab & terminaison(y) & participe.Text & "s" & vbNewLine
        Next
        x = x & pronom(7) & vbTab & terminaison(7) & participe.Text & "es" & vbNewLine
        Conjugaison.Text = x

        'Mise en bleu du conditionnel
        Dim somme As Integer = 1, longueur As Integer
        For y = 0 To 7
            somme = InStr(somme + 1, Conjugaison.Text, terminaison(y))
            longueur = terminaison(y).Length
            Conjugaison.Select(somme - 1, longueur)
            Conjugaison.SelectionColor = Color.Blue
        Next

    End Sub

    Private Sub PasseC2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseC2.Click
        ' Reuses the imperfect subjunctive auxiliaries with the conditional's pronouns.
        Dim terminaison() As String = {"fusse ", "fusses ", "fût ", "fût ", "fussions ", "fussiez ", "fussent ", "fussent "}
        Dim pronom() As String = {"je " & vbTab & vbTab, "tu " & vbTab & vbTab, "il, on " & vbTab, "elle " & vbTab & vbTab, "nous " & vbTab, "vous " & vbTab, "ils " & vbTab & vbTab, "elles " & vbTab}
        Dim x As String, y As Integer
        x = ""
        For y = 0 To 2
            x = x & pronom(y) & vbTab & terminaison(y) & participe.Text & vbNewLine
        Next
        x = x & pronom(3) & vbTab & terminaison(3) & participe.Text & "e" & vbNewLine
        For y = 4 To 6
            x = x & pronom(y) & vbTab & terminaison(y) & participe.Text & "s" & vbNewLine
        Next
        x = x & pronom(7) & vbTab & terminaison(7) & participe.Text & "es" & vbNewLine
        Conjugaison.Text = x

        'Mise en bleu du conditionnel
        Dim somme As Integer = 1, longueur As Integer
        For y = 0 To 7
            somme = InStr(somme + 1, Conjugaison.Text, terminaison(y))
            longueur = terminaison(y).Length
            Conjugaison.Select(somme - 1, longueur)
            Conjugaison.SelectionColor = Color.Blue
        Next

    End Sub

    ''' <summary>
    ''' Runs on every activation, so the fields are refreshed before any tense button can be
    ''' clicked, and the handlers rely on them being set.
    ''' </summary>
    Private Sub TroisiemeMourirS_Activated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        infinitif.Text = Aconjuguer
        ' Drops the last five characters, e.g. "mourir" (6 characters) gives stem "m"; an
        ' infinitive shorter than five characters makes Substring throw.
        radical.Text = infinitif.Text.Substring(0, Len(infinitif.Text) - 5)
        ' Stem "m" gives participle "mort".
        participe.Text = radical.Text & "ort"
        premiereL = infinitif.Text.Substring(0, 1)
    End Sub

    ''' <summary>
    ''' Closes the TroisiemeMourir form as well as this one.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        TroisiemeMourir.Close()
        Me.Close()
    End Sub
End Class
