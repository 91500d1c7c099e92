''' <summary>
''' Builds conjugation tables for verbs ending in "endre", such as "prendre", in a rich text box,
''' with one pronoun line per person. Simple tenses join the radical to fixed-width endings;
''' compound tenses join a form of "avoir" to the participle. Picking a verb in the list, or
''' activating the form, fills the infinitive, radical, participle and first-letter field that every
''' tense button reads, so one of those must run before any button is used. Simple tenses colour
''' their endings red by counting back from each line feed; compound tenses colour the auxiliary
''' blue by searching for each form in turn.
''' </summary>
Public Class TroisiemePrendreS
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' First character of the infinitive; only the lowercase vowels a, e, i, o, u and "é" make the
    ''' first-person pronoun elide to "j'", so an initial capital or "h" keeps the full pronoun.
    ''' </summary>
    Dim premiereL As String

    Private Sub present_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles present.Click
        Dim i As Integer
        Dim Conjugaisonf As String
        Dim terminaison(5), pronomD(6) As String
        ' Each ending is padded with spaces to exactly six characters, because the highlighting
        ' step below selects a fixed width of six before every line feed.
        terminaison(0) = "enne  "
        terminaison(1) = "ennes "
        terminaison(2) = "enne  "
        terminaison(3) = "enions"
        terminaison(4) = "eniez "
        terminaison(5) = "ennent"
        pronomD(0) = "que je 		"
        pronomD(1) = "que tu 		"
        pronomD(2) = "qu'il, elle, on "
        pronomD(3) = "que nous 	"
        pronomD(4) = "que vous 	"
        pronomD(5) = "qu'ils, elles 	"
        pronomD(6) = "que j' 		"
        Conjugaisonf = ""
        For i = 0 To 5
            ' Elision applies only to the first person (i = 0); every other person keeps its
            ' normal pronoun.
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And i = 0 Then
                Conjugaisonf = Conjugaisonf + pronomD(6) + vbTab + radical.Text + terminaison(i) + vbCrLf
            Else
                Conjugaisonf = Conjugaisonf + pronomD(i) + vbTab + radical.Text + terminaison(i) + vbCrLf
            End If

        Next i
        Conjugaison.Text = Conjugaisonf
        ' Scans for every line feed, starting each search one character past the previous hit;
        ' InStr returns 0 after the last line, which ends the loop.
        i = 1
        While (i <> 0)
            i = InStr(i + 1, Conjugaison.Text, Chr(10))
            If i = 0 Then
                Exit While
            End If
            ' With each line break held as a single line feed, the ending occupies the six
            ' characters before it, starting at 0-based i-7. Example: "que je \t\t" + tab + "pr" +
            ' "enne  " puts the line feed at 1-based 19, so Select(12, 6) covers exactly "enne  ".
            Conjugaison.Select(i - 7, 6)
            Conjugaison.SelectionColor = Color.Red
        End While
    End Sub

    Private Sub imparfait_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imparfait.Click
        Dim i As Integer
        Dim Conjugaisonf As String
        Dim terminaison(5), pronomD(6) As String
        ' Endings here are padded to seven characters to match the seven-character selection in
        ' the highlighting loop.
        terminaison(0) = "isse   "
        terminaison(1) = "isses  "
        terminaison(2) = "ît     "
        terminaison(3) = "issions"
        terminaison(4) = "issiez "
        terminaison(5) = "issent "
        pronomD(0) = "que je 		"
        pronomD(1) = "que tu 		"
        pronomD(2) = "qu'il, elle, on "
        pronomD(3) = "que nous 	"
        pronomD(4) = "que vous 	"
        pronomD(5) = "qu'ils, elles 	"
        pronomD(6) = "que j' 		"
        Conjugaisonf = ""
        For i = 0 To 5
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And i = 0 Then
                Conjugaisonf = Conjugaisonf + pronomD(6) + vbTab + radical.Text + terminaison(i) + vbCrLf
            Else
                Conjugaisonf = Conjugaisonf + pronomD(i) + vbTab + radical.Text + terminaison(i) + vbCrLf
            End If

        Next i
        Conjugaison.Text = Conjugaisonf
        i = 1
        While (i <> 0)
            i = InStr(i + 1, Conjugaison.Text, Chr(10))
            If i = 0 Then
                Exit While
            End If
            ' Same counting as the present, shifted by one for the seven-character endings: start
            ' at i-8, length 7.
            Conjugaison.Select(i - 8, 7)
            Conjugaison.SelectionColor = Color.Red
        End While
    End Sub

    Private Sub Passe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Passe.Click
        Dim pronom(5), pronomd(5), Conjugaisonf As String
        Dim i, j, k As Integer
        ' Forms of "avoir" joined to the participle; each keeps a trailing space so the search
        ' below matches the whole word plus its separator.
        pronom(0) = "aie "
        pronom(1) = "aies "
        pronom(2) = "ait "
        pronom(3) = "ayons "
        pronom(4) = "ayez "
        pronom(5) = "aient "

        ' The first person is always elided because every auxiliary form starts with a vowel, so
        ' no check on the verb's first letter is needed.
        pronomd(0) = "que j' 		"
        pronomd(1) = "que tu 		"
        pronomd(2) = "qu'il, elle, on "
        pronomd(3) = "que nous 	"
        pronomd(4) = "que vous 	"
        pronomd(5) = "qu'ils, elles 	"
        Conjugaisonf = ""

        For i = 0 To 5
            Conjugaisonf = Conjugaisonf + pronomd(i) + vbTab + pronom(i) + participe.Text + vbCrLf
        Next i
        Conjugaison.Text = Conjugaisonf

        ' Each auxiliary is searched from just after the previous match, so the six forms are
        ' found in line order; the 1-based InStr result minus one is the 0-based selection start.
        i = 1
        For k = 0 To 5
            i = InStr(i + 1, Conjugaison.Text, pronom(k))
            j = pronom(k).Length
            Conjugaison.Select(i - 1, j)
            Conjugaison.SelectionColor = Color.Blue
        Next k
    End Sub

    Private Sub PlusParfait_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PlusParfait.Click
        Dim pronom(5), pronomd(5), Conjugaisonf As String
        Dim i, j, k As Integer
        ' Same search-and-colour scheme as the compound tense above, with the "eusse" forms of
        ' "avoir".
        pronom(0) = "eusse "
        pronom(1) = "eusses "
        pronom(2) = "eût "
        pronom(3) = "eussions "
        pronom(4) = "eussiez "
        pronom(5) = "eussent "

        pronomd(0) = "que j' 		"
        pronomd(1) = "que tu 		"
        pronomd(2) = "qu'il, elle, on "
        pronomd(3) = "que nous 	"
        pronomd(4) = "que vous 	"
        pronomd(5) = "qu'ils, elles 	"
        Conjugaisonf = ""

        For i = 0 To 5
            Conjugaisonf = Conjugaisonf + pronomd(i) + vbTab + pronom(i) + participe.Text + vbCrLf
        Next i
        Conjugaison.Text = Conjugaisonf

        i = 1
        For k = 0 To 5
            i = InStr(i + 1, Conjugaison.Text, pronom(k))
            j = pronom(k).Length
            Conjugaison.Select(i - 1, j)
            Conjugaison.SelectionColor = Color.Blue
        Next k
    End Sub

    Private Sub presentC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles presentC.Click
        Dim i As Integer
        Dim Conjugaisonf As String
        Dim terminaison(5), pronomD(6) As String
        ' Conditional endings are padded to nine characters; the highlighting offset below depends
        ' on that width.
        terminaison(0) = "endrais  "
        terminaison(1) = "endrais  "
        terminaison(2) = "endrait  "
        terminaison(3) = "endrions "
        terminaison(4) = "endriez  "
        terminaison(5) = "endraient"
        ' No "que" here, so the elided slot 6 is plain "j'".
        pronomD(0) = "je 		"
        pronomD(1) = "tu 		"
        pronomD(2) = "il, elle, on "
        pronomD(3) = "nous 	"
        pronomD(4) = "vous 	"
        pronomD(5) = "ils, elles 	"
        pronomD(6) = "j' 		"
        Conjugaisonf = ""
        For i = 0 To 5
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And i = 0 Then
                Conjugaisonf = Conjugaisonf + pronomD(6) + vbTab + radical.Text + terminaison(i) + vbCrLf
            Else
                Conjugaisonf = Conjugaisonf + pronomD(i) + vbTab + radical.Text + terminaison(i) + vbCrLf
            End If

        Next i
        Conjugaison.Text = Conjugaisonf
        i = 1
        While (i <> 0)
            i = InStr(i + 1, Conjugaison.Text, Chr(10))
            If i = 0 Then
                Exit While
            End If
            ' Nine-character endings: the selection starts ten characters before the line feed's
            ' 1-based position.
            Conjugaison.Select(i - 10, 9)
            Conjugaison.SelectionColor = Color.Red
        End While
    End Sub

    Private Sub PasseC1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseC1.Click
        Dim pronom(5), pronomd(5), Conjugaisonf As String
        Dim i, j, k As Integer
        ' Conditional forms of "avoir"; the longest, "auraient ", is nine characters, and each
        ' selection uses that form's own length.
        pronom(0) = "aurais "
        pronom(1) = "aurais "
        pronom(2) = "aurait "
        pronom(3) = "aurions "
        pronom(4) = "auriez "
        pronom(5) = "auraient "

        pronomd(0) = "j' 		"
        pronomd(1) = "tu 		"
        pronomd(2) = "il, elle, on "
        pronomd(3) = "nous 	"
        pronomd(4) = "vous 	"
        pronomd(5) = "ils, elles 	"
        Conjugaisonf = ""

        For i = 0 To 5
            Conjugaisonf = Conjugaisonf + pronomd(i) + vbTab + pronom(i) + participe.Text + vbCrLf
        Next i
        Conjugaison.Text = Conjugaisonf

        i = 1
        For k = 0 To 5
            i = InStr(i + 1, Conjugaison.Text, pronom(k))
            j = pronom(k).Length
            Conjugaison.Select(i - 1, j)
            Conjugaison.SelectionColor = Color.Blue
        Next k
    End Sub

    Private Sub PasseC2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseC2.Click
        Dim pronom(5), pronomd(5), Conjugaisonf As String
        Dim i, j, k As Integer
        ' Same auxiliary forms as PlusParfait_Click, listed without "que" in front of the
        ' pronouns.
        pronom(0) = "eusse "
        pronom(1) = "eusses "
        pronom(2) = "eût "
        pronom(3) = "eussions "
        pronom(4) = "eussiez "
        pronom(5) = "eussent "

        pronomd(0) = "j' 		"
        pronomd(1) = "tu 		"
        pronomd(2) = "il, elle, on "
        pronomd(3) = "nous 	"
        pronomd(4) = "vous 	"
        pronomd(5) = "ils, elles 	"
        Conjugaisonf = ""

        For i = 0 To 5
            Conjugaisonf = Conjugaisonf + pronomd(i) + vbTab + pronom(i) + participe.Text + vbCrLf
        Next i
        Conjugaison.Text = Conjugaisonf

        i = 1
        For k = 0 To 5
            i = InStr(i + 1, Conjugaison.Text, pronom(k))
            j = pronom(k).Length
            Conjugaison.Select(i - 1, j)
            Conjugaison.SelectionColor = Color.Blue
        Next k
    End Sub

    Private Sub Verbes_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Verbes.SelectedIndexChanged
        ' Stores the chosen infinitive in Aconjuguer, which the Activated handler reads back
        ' whenever the form regains focus.
        infinitif.Text = Verbes.SelectedItem.ToString
        Aconjuguer = infinitif.Text

        ' Drops the last five characters ("endre") to get the radical, e.g. "prendre" gives "pr";
        ' an infinitive shorter than five characters can't be cut this way.
        radical.Text = infinitif.Text.Substring(0, Len(infinitif.Text) - 5)
        ' The participle is the radical plus "is", e.g. "pr" gives "pris".
        participe.Text = radical.Text + "is"
        premiereL = infinitif.Text.Substring(0, 1)

    End Sub

    Private Sub TroisiemePrendreS_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' Recomputes the same derived fields as the list handler from the shared Aconjuguer value,
        ' so the tables follow whatever verb was chosen while the form was inactive.
        infinitif.Text = Aconjuguer
        radical.Text = infinitif.Text.Substring(0, Len(infinitif.Text) - 5)
        participe.Text = radical.Text + "is"
        premiereL = infinitif.Text.Substring(0, 1)

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Closes the form named TroisiemePrendre before closing this one.
        TroisiemePrendre.Close()
        Me.Close()
    End Sub
End Class
