''' <summary>
''' Shows a six-row French conjugation table for one verb ending in "yer", across several
''' subjunctive and conditional tenses, in the rich text box Conjugaison.
''' Verbes_SelectedIndexChanged and the Activated handler fill infinitif, radical (the infinitive
''' minus its last three letters), participe and premiereL, and each tense button then builds its
''' table from those values. Simple tenses add a padded ending to radical and colour it red by
''' counting back from each line break. Compound tenses put an auxiliary form before participe and
''' colour it blue by searching for it. Activated reads AconjuguerG1, so radical is already set
''' before any button is clicked.
''' </summary>
Public Class PremierGroupeYerS
    ''' <summary>
    ''' First letter of the infinitive, set whenever the verb changes. Simple-tense buttons use it
    ''' to choose the elided "j'" pronoun for the first row; only lowercase a, e, i, o, u and é
    ''' trigger this.
    ''' </summary>
    Dim premiereL As String
    Private Sub present_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles present.Click
        ' Treduction holds seven pronouns: index 6 is the elided form that replaces index 0 before
        ' a vowel.
        Dim stemp, terminaison(5), Treduction(6) As String
        Dim i As Integer

        ' Every ending is padded with spaces to exactly five characters, so the loop below can
        ' colour a fixed-width span at the end of each line; for example "netto" + "ie   " shows
        ' as "nettoie".
        terminaison(0) = "ie   "
        terminaison(1) = "ies  "
        terminaison(2) = "ie   "
        terminaison(3) = "yions"
        terminaison(4) = "yiez "
        terminaison(5) = "ient "

        Treduction(0) = "que je 		"
        Treduction(1) = "que tu 		"
        Treduction(2) = "qu'il, elle, on "
        Treduction(3) = "que nous 	"
        Treduction(4) = "que vous 	"
        Treduction(5) = "qu'ils, elles 	"
        Treduction(6) = "que j' 		"

        stemp = ""

        For i = 0 To 5
            ' The vowel test only applies to row 0, so "envoyer" gives "que j'" + "envoie" while
            ' the other five rows keep their usual pronouns.
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And i = 0 Then
                stemp = stemp + Treduction(6) + Chr(9) + radical.Text + terminaison(i) + vbCrLf
            Else
                stemp = stemp + Treduction(i) + Chr(9) + radical.Text + terminaison(i) + vbCrLf
            End If
        Next i
        Conjugaison.Text = stemp
        Dim pos As Integer = 1

        ' Each line ends with a five-character ending, padded with spaces, just before its line
        ' feed. pos is the 1-based position of that line feed, so the ending starts at 0-based pos
        ' - 6. This assumes the box keeps each line break as one character.
        While pos <> 0
            pos = InStr(pos + 1, Conjugaison.Text, Chr(10))
            If pos = 0 Then Exit While
            Conjugaison.Select(pos - 6, 5)
            Conjugaison.SelectionColor = Color.Red
        End While

    End Sub

    ''' <summary>
    ''' Every row begins with an auxiliary form, so the first pronoun is always the elided "que j'"
    ''' and premiereL is not consulted.
    ''' </summary>
    Private Sub Passe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Passe.Click
        Dim stemp, participechange(5), Treduction(5) As String
        Dim k, j, i As Integer
        Dim pos As Integer = 1

        participechange(0) = "aie "
        participechange(1) = "aies "
        participechange(2) = "ait "
        participechange(3) = "ayons "
        participechange(4) = "ayez "
        participechange(5) = "aient "

        Treduction(0) = "que j' 		"
        Treduction(1) = "que tu 		"
        Treduction(2) = "qu'il, elle, on "
        Treduction(3) = "que nous 	"
        Treduction(4) = "que vous 	"
        Treduction(5) = "qu'ils, elles 	"

        stemp = ""
        For i = 0 To 5
            stemp = stemp + Treduction(i) + Chr(9) + participechange(i) + participe.Text + vbCrLf
        Next i

        Conjugaison.Text = stemp

        For k = 0 To 5
            ' Each search starts just after the previous match, which keeps form k tied to row k.
            ' InStr is 1-based and Select is 0-based, hence pos - 1. The trailing space is part of
            ' each form, so "aie " does not match inside "aient ".
            pos = InStr(pos + 1, Conjugaison.Text, participechange(k), CompareMethod.Binary)
            j = participechange(k).Length
            Conjugaison.Select(pos - 1, j)
            Conjugaison.SelectionColor = Color.Blue
        Next

    End Sub

    Private Sub imparfait_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imparfait.Click
        Dim stemp, terminaison(5), Treduction(6) As String
        Dim i As Integer

        ' These endings are padded to eight characters, the length of "yassions". That is why the
        ' highlight below uses pos - 9 and a width of 8, under the same one-character line break
        ' as in present_Click.
        terminaison(0) = "yasse   "
        terminaison(1) = "yasses  "
        terminaison(2) = "yât     "
        terminaison(3) = "yassions"
        terminaison(4) = "yassiez "
        terminaison(5) = "yassent "

        Treduction(0) = "que je 		"
        Treduction(1) = "que tu 		"
        Treduction(2) = "qu'il, elle, on "
        Treduction(3) = "que nous 	"
        Treduction(4) = "que vous 	"
        Treduction(5) = "qu'ils, elles 	"
        Treduction(6) = "que j' 		"

        stemp = ""

        For i = 0 To 5
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And i = 0 Then
                stemp = stemp + Treduction(6) + Chr(9) + radical.Text + terminaison(i) + vbCrLf
            Else
                stemp = stemp + Treduction(i) + Chr(9) + radical.Text + terminaison(i) + vbCrLf
            End If
        Next i
        Conjugaison.Text = stemp
        Dim pos As Integer = 1

        While pos <> 0
            pos = InStr(pos + 1, Conjugaison.Text, Chr(10))
            If pos = 0 Then Exit While
            Conjugaison.Select(pos - 9, 8)
            Conjugaison.SelectionColor = Color.Red
        End While

    End Sub

    ''' <summary>
    ''' Builds the same layout as Passe_Click, using the "eusse" auxiliary forms, and colours them
    ''' blue by the same forward search.
    ''' </summary>
    Private Sub PlusParfait_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PlusParfait.Click
        Dim stemp, imparfaitchange(5), Treduction(5) As String
        Dim k, j, i As Integer
        Dim pos As Integer = 1

        imparfaitchange(0) = "eusse "
        imparfaitchange(1) = "eusses "
        imparfaitchange(2) = "eût "
        imparfaitchange(3) = "eussions "
        imparfaitchange(4) = "eussiez "
        imparfaitchange(5) = "eussent "

        Treduction(0) = "que j' 		"
        Treduction(1) = "que tu 		"
        Treduction(2) = "qu'il, elle, on "
        Treduction(3) = "que nous 	"
        Treduction(4) = "que vous 	"
        Treduction(5) = "qu'ils, elles 	"

        stemp = ""
        For i = 0 To 5
            stemp = stemp + Treduction(i) + Chr(9) + imparfaitchange(i) + participe.Text + vbCrLf
        Next i

        Conjugaison.Text = stemp

        For k = 0 To 5
            pos = InStr(pos + 1, Conjugaison.Text, imparfaitchange(k), CompareMethod.Binary)
            j = imparfaitchange(k).Length
            Conjugaison.Select(pos - 1, j)
            Conjugaison.SelectionColor = Color.Blue
        Next

    End Sub

    ''' <summary>
    ''' Two ending tables, both padded to eight characters. The envoyer-style table is used only
    ''' when radical is exactly "envo" or "renvo"; this is a case-sensitive match. Every other
    ''' radical takes the "ier" endings, so "netto" gives "nettoierais".
    ''' </summary>
    Private Sub presentC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles presentC.Click
        Dim stemp, terminaisonenvoF(5), terminaisonF(5), Treduction(6), vbFutur As String
        Dim i As Integer

        terminaisonenvoF(0) = "errais  "
        terminaisonenvoF(1) = "errais  "
        terminaisonenvoF(2) = "errait  "
        terminaisonenvoF(3) = "errions "
        terminaisonenvoF(4) = "erriez  "
        terminaisonenvoF(5) = "erraient" 'envoyer
        terminaisonF(0) = "ierais  "
        terminaisonF(1) = "ierais  "
        terminaisonF(2) = "ierait  "
        terminaisonF(3) = "ierions "
        terminaisonF(4) = "ieriez  "
        terminaisonF(5) = "ieraient"     'nettoyer
        Treduction(0) = "je 		"
        Treduction(1) = "tu 		"
        Treduction(2) = "il, elle, on "
        Treduction(3) = "nous 	"
        Treduction(4) = "vous 	"
        Treduction(5) = "ils, elles 	"
        Treduction(6) = "j' 		"

        stemp = ""
        If radical.Text = "envo" Or radical.Text = "renvo" Then
            ' Dropping the final "o" gives the irregular future stem, so "envo" becomes "env" and
            ' row 0 reads "enverrais".
            vbFutur = radical.Text.Substring(0, radical.Text.Length - 1)
            For i = 0 To 5
                If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And i = 0 Then
                    stemp = stemp + Treduction(6) + Chr(9) + vbFutur + terminaisonenvoF(i) + vbCrLf
                Else
                    stemp = stemp + Treduction(i) + Chr(9) + vbFutur + terminaisonenvoF(i) + vbCrLf
                End If
            Next i
        Else
            For i = 0 To 5
                If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And i = 0 Then
                    stemp = stemp + Treduction(6) + Chr(9) + radical.Text + terminaisonF(i) + vbCrLf
                Else
                    stemp = stemp + Treduction(i) + Chr(9) + radical.Text + terminaisonF(i) + vbCrLf
                End If
            Next i
        End If
        Conjugaison.Text = stemp
        Dim pos As Integer = 1

        While pos <> 0
            pos = InStr(pos + 1, Conjugaison.Text, Chr(10))
            If pos = 0 Then Exit While
            ' The red span covers the last eight characters before each line feed, which are the
            ' padded ending from whichever table was chosen.
            Conjugaison.Select(pos - 9, 8)
            Conjugaison.SelectionColor = Color.Red
        End While

    End Sub

    ''' <summary>
    ''' The conditional rows use the "aurais" auxiliary forms before participe, with pronouns that
    ''' have no "que". Row 0 is fixed to "j'" because every auxiliary here starts with a vowel.
    ''' </summary>
    Private Sub PasseC1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseC1.Click
        Dim COND2participechange(5), stemp, COND1participechange(5), Treduction(5) As String
        Dim k, j, i As Integer
        Dim pos As Integer = 1

        COND2participechange(0) = "aurais "
        COND2participechange(1) = "aurais "
        COND2participechange(2) = "aurait "
        COND2participechange(3) = "aurions "
        COND2participechange(4) = "auriez "
        COND2participechange(5) = "auraient "

        Treduction(0) = "j' 		"
        Treduction(1) = "tu 		"
        Treduction(2) = "il, elle, on "
        Treduction(3) = "nous 	"
        Treduction(4) = "vous 	"
        Treduction(5) = "ils, elles 	"

        stemp = ""
        For i = 0 To 5
            stemp = stemp + Treduction(i) + Chr(9) + COND2participechange(i) + participe.Text + vbCrLf
        Next i

        Conjugaison.Text = stemp

        For k = 0 To 5
            ' The search runs forward as in Passe_Click. Each trailing space stops "aurais " from
            ' matching inside "auraient ".
            pos = InStr(pos + 1, Conjugaison.Text, COND2participechange(k), CompareMethod.Binary)
            j = COND2participechange(k).Length
            Conjugaison.Select(pos - 1, j)
            Conjugaison.SelectionColor = Color.Blue
        Next

    End Sub

    ''' <summary>
    ''' Builds the same conditional layout as PasseC1_Click, but with the "eusse" forms as the
    ''' auxiliary. The pronouns have no "que".
    ''' </summary>
    Private Sub PasseC2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseC2.Click
        Dim COND2participechange(5), stemp, COND1participechange(5), Treduction(5) As String
        Dim k, j, i As Integer
        Dim pos As Integer = 1

        COND2participechange(0) = "eusse "
        COND2participechange(1) = "eusses "
        COND2participechange(2) = "eût "
        COND2participechange(3) = "eussions "
        COND2participechange(4) = "eussiez "
        COND2participechange(5) = "eussent "

        Treduction(0) = "j' 		"
        Treduction(1) = "tu 		"
        Treduction(2) = "il, elle, on "
        Treduction(3) = "nous 	"
        Treduction(4) = "vous 	"
        Treduction(5) = "ils, elles 	"

        stemp = ""
        For i = 0 To 5
            stemp = stemp + Treduction(i) + Chr(9) + COND2participechange(i) + participe.Text + vbCrLf
        Next i

        Conjugaison.Text = stemp

        For k = 0 To 5
            pos = InStr(pos + 1, Conjugaison.Text, COND2participechange(k), CompareMethod.Binary)
            j = COND2participechange(k).Length
            Conjugaison.Select(pos - 1, j)
            Conjugaison.SelectionColor = Color.Blue
        Next

    End Sub

    ''' <summary>
    ''' The selected item must have at least three characters, or Substring throws. Selecting
    ''' "envoyer" gives radical "envo", participe "envoyé" and premiereL "e".
    ''' </summary>
    Private Sub Verbes_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Verbes.SelectedIndexChanged
        infinitif.Text = Verbes.SelectedItem.ToString.Trim(" "c)
        ' The trimmed infinitive is stored in AconjuguerG1, so the Activated handler rebuilds the
        ' same verb when the form regains focus.
        AconjuguerG1 = infinitif.Text
        radical.Text = infinitif.Text.Substring(0, Len(infinitif.Text) - 3)
        participe.Text = radical.Text & "yé"
        premiereL = infinitif.Text.Substring(0, 1) 'recherche de la première lettre de l'infinitif
    End Sub

    ''' <summary>
    ''' Runs each time the form becomes active and repeats the derivation of the selection handler
    ''' from AconjuguerG1. This ensures radical, participe and premiereL are filled before any tense
    ''' button is pressed. An empty or two-letter AconjuguerG1 makes Substring throw.
    ''' </summary>
    Private Sub PremierGroupeYerS_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        infinitif.Text = AconjuguerG1
        radical.Text = infinitif.Text.Substring(0, Len(infinitif.Text) - 3)
        participe.Text = radical.Text & "yé"
        premiereL = infinitif.Text.Substring(0, 1) 'recherche de la première lettre de l'infinitif
    End Sub

    ''' <summary>
    ''' Closes the form named PremierGroupeYer first, then this one.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        PremierGroupeYer.Close()
        Me.Close()
    End Sub

End Class
