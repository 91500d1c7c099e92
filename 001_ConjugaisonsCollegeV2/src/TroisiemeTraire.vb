''' <summary>
''' Builds a conjugation table for the chosen verb in the rich text box Conjugaison, then colours
''' part of each line. The selection handler and the Activated handler both set the stem (the
''' infinitive minus its last three characters), the participle (stem plus "it") and premiereL, and
''' every tense button reads them. Aconjuguer carries the chosen infinitive between those two
''' handlers. Simple tenses join pronoun, stem and a padded ending and colour the endings red by
''' finding each line feed. Compound tenses join pronoun, auxiliary and participle and colour each
''' auxiliary blue by searching for it.
''' </summary>
Public Class TroisiemeTraire
    ''' <summary>
    ''' First character of the infinitive; only lowercase a, e, i, o, u and é select the elided
    ''' first-person pronoun.
    ''' </summary>
    Dim premiereL As String
    ''' <summary>
    ''' Tabs pad the pronoun column so the verb forms line up; index 6 ("j'") replaces index 0 when
    ''' the verb starts with a vowel.
    ''' </summary>
    Dim pronom() As String = {"je " & ControlChars.Tab & ControlChars.Tab, "tu " & ControlChars.Tab & ControlChars.Tab, "il, elle, on ", "nous " & ControlChars.Tab, "vous " & ControlChars.Tab, "ils, elles " & ControlChars.Tab, "j' " & ControlChars.Tab & ControlChars.Tab}

    Private Sub present_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles present.Click
        'Nombre répétition, compteur pointeur , pointeur pour récupérer chaines
        Dim i, p As Integer
        'Chaine vide Existante et tableau terminaison
        Dim terminaison() As String = {"is  ", "is  ", "it  ", "yons", "yez ", "ient"}
        'Chaine a remplir
        Dim Ctexte As String = ""

        ' Only the first row (i = 0) can take the elided pronoun; the other five always use
        ' pronom(i).
        For i = 0 To 5
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And i = 0 Then
                ' Each ending is padded with spaces to four characters, so every red highlight
                ' below uses the same offset.
                Ctexte = Ctexte & pronom(6) & ControlChars.Tab & radical.Text & terminaison(i) & vbCrLf
            Else
                Ctexte = Ctexte & pronom(i) & ControlChars.Tab & radical.Text & terminaison(i) & vbCrLf
            End If
        Next
        Conjugaison.Text = Ctexte
        ' InStr counts from 1 and p starts at 1, so each search begins just after the previous
        ' line feed; it returns 0 after the last row and ends the loop.
        p = 1
        While p <> 0
            p = InStr(p + 1, Conjugaison.Text, vbLf)
            If p = 0 Then Exit While
            ' The offset assumes each line break is held as a single line feed in the control's
            ' text: if the line feed is at 1-based position 20, Select(15, 4) covers 0-based
            ' characters 15 to 18, the four-character ending with its padding.
            Conjugaison.Select(p - 5, 4)
            Conjugaison.SelectionColor = Color.Red
        End While
    End Sub

    Private Sub imparfait_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imparfait.Click
        'Nombre répétition, compteur pointeur , pointeur pour récupérer chaines
        Dim i, p As Integer
        'Chaine vide Existante et tableau terminaison
        Dim terminaison() As String = {"yais  ", "yais  ", "yait  ", "yions ", "yiez  ", "yaient"}
        'Chaine a remplir
        Dim Ctexte As String = ""

        ' Same row building as the present tense, with imperfect endings.
        For i = 0 To 5
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And i = 0 Then
                Ctexte = Ctexte & pronom(6) & ControlChars.Tab & radical.Text & terminaison(i) & vbCrLf
            Else
                Ctexte = Ctexte & pronom(i) & ControlChars.Tab & radical.Text & terminaison(i) & vbCrLf
            End If
        Next
        Conjugaison.Text = Ctexte
        p = 1
        While p <> 0
            p = InStr(p + 1, Conjugaison.Text, vbLf)
            If p = 0 Then Exit While
            ' Imperfect endings are padded to six characters, so the selection starts six
            ' characters before the line feed and is six long.
            Conjugaison.Select(p - 7, 6)
            Conjugaison.SelectionColor = Color.Red
        End While
    End Sub

    Private Sub futur_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles futur.Click
        'Nombre répétition, compteur pointeur , pointeur pour récupérer chaines
        Dim i, p As Integer
        'Chaine vide Existante et tableau terminaison
        Dim terminaison() As String = {"irai ", "iras ", "ira  ", "irons", "irez ", "iront"}
        'Chaine a remplir
        Dim Ctexte As String = ""

        ' Future endings begin with "i", so a stem such as "extra" gives "extrairai".
        For i = 0 To 5
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And i = 0 Then
                Ctexte = Ctexte & pronom(6) & ControlChars.Tab & radical.Text & terminaison(i) & vbCrLf
            Else
                Ctexte = Ctexte & pronom(i) & ControlChars.Tab & radical.Text & terminaison(i) & vbCrLf
            End If
        Next
        Conjugaison.Text = Ctexte
        p = 1
        While p <> 0
            p = InStr(p + 1, Conjugaison.Text, vbLf)
            If p = 0 Then Exit While
            ' Future endings are five characters wide, hence Select(p - 6, 5).
            Conjugaison.Select(p - 6, 5)
            Conjugaison.SelectionColor = Color.Red
        End While
    End Sub

    Private Sub imperatif_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imperatif.Click
        'Nombre répétition, compteur pointeur , pointeur pour récupérer chaines
        Dim i, p As Integer
        'Chaine vide Existante et tableau terminaison
        Dim terminaison() As String = {"is  ", "yons", "yez "}
        'Chaine a remplir
        Dim Ctexte As String = ""
        ' Only three rows and no pronoun column; the endings keep the present tense's
        ' four-character width, so the same offsets apply.
        For i = 0 To 2
            Ctexte = Ctexte & radical.Text & terminaison(i) & vbCrLf
        Next
        Conjugaison.Text = Ctexte
        p = 1
        While p <> 0
            p = InStr(p + 1, Conjugaison.Text, vbLf)
            If p = 0 Then Exit While
            Conjugaison.Select(p - 5, 4)
            Conjugaison.SelectionColor = Color.Red
        End While
    End Sub

    Private Sub PasseSimple_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseSimple.Click
        ' No table is built for this tense; the box only shows this message.
        Conjugaison.Text = "N'existe pas pour ce verbe"
    End Sub
    Private Sub PasseCompose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseCompose.Click
        Dim i, Lgt, poi As Integer
        Dim Ctexte As String
        Dim terminaison() As String = {"ai ", "as ", "a ", "avons ", "avez ", "ont "}
        ' The first pronoun is always "j'", so no vowel check is needed here.
        Dim pronomPasse() As String = {"j' " & ControlChars.Tab & ControlChars.Tab, "tu " & ControlChars.Tab & ControlChars.Tab, "il, elle, on ", "nous " & ControlChars.Tab, "vous " & ControlChars.Tab, "ils, elles " & ControlChars.Tab}
        Ctexte = ""
        For i = 0 To 5
            Ctexte = Ctexte & pronomPasse(i) & ControlChars.Tab & terminaison(i) & participe.Text & vbCrLf
        Next
        Conjugaison.Text = Ctexte
        poi = 1
        For i = 0 To 5
            ' Each search starts one character after the previous match, so the auxiliaries are
            ' found row by row in order.
            poi = InStr(poi + 1, Conjugaison.Text, terminaison(i))
            Lgt = terminaison(i).Length
            ' InStr gives a 1-based position and Select takes a 0-based index, hence poi - 1; Lgt
            ' includes the trailing space.
            Conjugaison.Select(poi - 1, Lgt)
            Conjugaison.SelectionColor = Color.Blue
        Next

    End Sub

    Private Sub PlusParfait_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PlusParfait.Click
        Dim i, Lgt, poi As Integer
        Dim Ctexte As String
        ' "avais " appears twice, and starting after the previous match makes the second search
        ' land on row two, not row one again.
        Dim terminaison() As String = {"avais ", "avais ", "avait ", "avions ", "aviez ", "avaient "}
        Dim pronomPasse() As String = {"j' " & ControlChars.Tab & ControlChars.Tab, "tu " & ControlChars.Tab & ControlChars.Tab, "il, elle, on ", "nous " & ControlChars.Tab, "vous " & ControlChars.Tab, "ils, elles " & ControlChars.Tab}
        Ctexte = ""
        For i = 0 To 5
            Ctexte = Ctexte & pronomPasse(i) & ControlChars.Tab & terminaison(i) & participe.Text & vbCrLf
        Next
        Conjugaison.Text = Ctexte
        poi = 1
        For i = 0 To 5
            ' Same row-by-row search as the passé composé.
            poi = InStr(poi + 1, Conjugaison.Text, terminaison(i))
            Lgt = terminaison(i).Length
            Conjugaison.Select(poi - 1, Lgt)
            Conjugaison.SelectionColor = Color.Blue
        Next

    End Sub

    Private Sub PasseAnterieur_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseAnterieur.Click
        Dim i, Lgt, poi As Integer
        Dim Ctexte As String
        ' Rows one and two share "eus ", which the forward search handles as above.
        Dim terminaison() As String = {"eus ", "eus ", "eut ", "eûmes ", "eûtes ", "eurent "}
        Dim pronomPasse() As String = {"j' " & ControlChars.Tab & ControlChars.Tab, "tu " & ControlChars.Tab & ControlChars.Tab, "il, elle, on ", "nous " & ControlChars.Tab, "vous " & ControlChars.Tab, "ils, elles " & ControlChars.Tab}
        Ctexte = ""
        For i = 0 To 5
            Ctexte = Ctexte & pronomPasse(i) & ControlChars.Tab & terminaison(i) & participe.Text & vbCrLf
        Next
        Conjugaison.Text = Ctexte
        poi = 1
        For i = 0 To 5
            poi = InStr(poi + 1, Conjugaison.Text, terminaison(i))
            Lgt = terminaison(i).Length
            Conjugaison.Select(poi - 1, Lgt)
            Conjugaison.SelectionColor = Color.Blue
        Next
    End Sub

    Private Sub FuturAnterieur_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FuturAnterieur.Click
        Dim i, Lgt, poi As Integer
        Dim Ctexte As String
        ' The auxiliary comes before the participle, so the blue highlight never reaches the stem.
        Dim terminaison() As String = {"aurai ", "auras ", "aura ", "aurons ", "aurez ", "auront "}
        Dim pronomPasse() As String = {"j' " & ControlChars.Tab & ControlChars.Tab, "tu " & ControlChars.Tab & ControlChars.Tab, "il, elle, on ", "nous " & ControlChars.Tab, "vous " & ControlChars.Tab, "ils, elles " & ControlChars.Tab}
        Ctexte = ""
        For i = 0 To 5
            Ctexte = Ctexte & pronomPasse(i) & ControlChars.Tab & terminaison(i) & participe.Text & vbCrLf
        Next
        Conjugaison.Text = Ctexte
        poi = 1
        For i = 0 To 5
            poi = InStr(poi + 1, Conjugaison.Text, terminaison(i))
            Lgt = terminaison(i).Length
            Conjugaison.Select(poi - 1, Lgt)
            Conjugaison.SelectionColor = Color.Blue
        Next
    End Sub

    Private Sub Verbes_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Verbes.SelectedIndexChanged
        ' The chosen item becomes the infinitive, and the three fields below are derived from it.
        infinitif.Text = Verbes.SelectedItem.ToString
        ' Stored so the Activated handler can restore this verb when the form regains focus.
        Aconjuguer = infinitif.Text
        ' Drops the last three characters: "extraire" (8 characters) gives "extra"; an infinitive
        ' shorter than three characters makes Substring throw.
        radical.Text = infinitif.Text.Substring(0, Len(infinitif.Text) - 3)
        ' Participle = stem + "it", e.g. "extra" gives "extrait"; the compound tenses append it
        ' after the auxiliary.
        participe.Text = radical.Text & "it"
        ' An empty infinitive makes this Substring throw.
        premiereL = infinitif.Text.Substring(0, 1)
    End Sub

    Private Sub TroisiemeTraire_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        ' Runs on every activation and reloads the stored infinitive, overwriting anything typed
        ' into infinitif.
        infinitif.Text = Aconjuguer
        radical.Text = infinitif.Text.Substring(0, Len(infinitif.Text) - 3)
        participe.Text = radical.Text & "it"
        premiereL = infinitif.Text.Substring(0, 1)
    End Sub

    Private Sub BtnSubjonctif_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSubjonctif.Click
        ' Opens TroisiemeTraireS; this form stays open.
        TroisiemeTraireS.Show()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Closes TroisiemeTraireS before this form, so both leave together.
        TroisiemeTraireS.Close()
        Me.Close()
    End Sub
End Class
