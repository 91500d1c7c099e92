''' <summary>
''' Builds French conjugation tables for a third-group verb read from
''' ModuleTroisiemeGroupe.Aconjuguer and shows them in the Conjugaison rich text box, one pronoun
''' per line with the endings colored. The Activated handler must run before any tense button,
''' because it derives the radical, participle and first letter that every table uses. Simple tenses
''' add padded endings to the radical and color them red by counting back from each line break.
''' Compound tenses put an auxiliary before the participle and color the auxiliary blue by searching
''' for it in order.
''' </summary>
Public Class TroisiemeFuirS
    ''' <summary>
    ''' First letter of the infinitive. When it is a, e, i, o, u or é (lowercase only), the
    ''' first-person line uses the elided pronoun at index 6 of dist; before Activated runs it is
    ''' Nothing, so no comparison matches.
    ''' </summary>
    Dim premiereL As String
    Private Sub present_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles present.Click
        Dim dist As String()
        Dim trX As String()
        ' Every ending is padded with spaces to exactly five characters, so the coloring loop can
        ' select a fixed-width span just before each line break.
        trX = New String() {"ie   ", "ies  ", "ie   ", "yions", "yiez ", "ient "}
        ' Index 6 holds the elided "que j'" form, used only for the first person of a verb
        ' starting with a vowel.
        dist = New String() {"que je 		", "que tu 		", "qu'il, elle, on ", "que nous 	", "que vous 	", "qu'ils, elles 	", "que j' 		"}
        Dim texte As String = ""
        Dim i As Integer
        For i = 0 To 5
            ' For an infinitive such as "fuir", premiereL is "f", so the first line reads "que je"
            ' followed by "fuie".
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And i = 0 Then
                texte = texte & dist(6) & vbTab & Me.radical.Text & trX(i) & vbCrLf
            Else
                texte = texte & dist(i) & vbTab & Me.radical.Text & trX(i) & vbCrLf
            End If
        Next i
        Me.Conjugaison.Text = texte
        ' Mettre en couleur les terminaisons
        Dim Pos As Integer = 1
        ' Pos starts at 1 and each search begins at Pos + 1, so every pass finds the next line
        ' break; the loop ends when InStr returns 0 after the sixth line.
        Do Until Pos = 0
            ' Recherche une occurence 
            Pos = InStr(Pos + 1, Me.Conjugaison.Text, vbLf)
            If Pos = 0 Then Exit Do
            ' Sélectionner dans le texte ...
            Me.Conjugaison.Select(Pos - 6, 5)
            ' ... et mettre en rouge
            Me.Conjugaison.SelectionColor = Color.Red
        Loop
    End Sub
    Private Sub imparfait_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imparfait.Click
        Dim dist As String()
        Dim trX As String()
        ' Same layout as present_Click, but each ending is padded to seven characters, so the
        ' selection below starts at Pos - 8 and is 7 long.
        trX = New String() {"isse   ", "isses  ", "ît     ", "issions", "issiez ", "issent "}
        dist = New String() {"que je 		", "que tu 		", "qu'il, elle, on ", "que nous 	", "que vous 	", "qu'ils, elles 	", "que j' 		"}
        Dim texte As String = ""
        Dim i As Integer
        For i = 0 To 5
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And i = 0 Then
                texte = texte & dist(6) & vbTab & Me.radical.Text & trX(i) & vbCrLf
            Else
                texte = texte & dist(i) & vbTab & Me.radical.Text & trX(i) & vbCrLf
            End If
        Next i
        Me.Conjugaison.Text = texte
        ' Mettre en couleur les terminaisons
        Dim Pos As Integer = 1
        Do Until Pos = 0
            ' Recherche une occurence 
            Pos = InStr(Pos + 1, Me.Conjugaison.Text, vbLf)
            If Pos = 0 Then Exit Do
            ' Sélectionner dans le texte ...
            Me.Conjugaison.Select(Pos - 8, 7)
            ' ... et mettre en rouge
            Me.Conjugaison.SelectionColor = Color.Red
        Loop
    End Sub
    Private Sub Passe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Passe.Click
        Dim trX As String()
        ' No vowel test is needed: every auxiliary starts with a vowel, so dist begins directly
        ' with "que j'".
        trX = New String() {"aie ", "aies ", "ait ", "ayons ", "ayez ", "aient "}
        Dim dist As String()
        dist = New String() {"que j' 		", "que tu 		", "qu'il, elle, on ", "que nous 	", "que vous 	", "qu'ils, elles 	"}
        Dim texte As String = ""
        Dim i As Integer
        For i = 0 To 5
            ' The participle follows the auxiliary, so the colored part is not at the line end and
            ' has to be found by searching for the auxiliary text.
            texte = texte & dist(i) & vbTab & trX(i) & Me.participe.Text & vbCrLf
        Next i
        Me.Conjugaison.Text = texte
        ' Mettre en couleur les terminaisons
        Dim Pos As Integer = 1
        Dim lg As Integer
        Dim j As Integer = 0
        ' Each search starts just after the previous match, so the six auxiliaries are found in
        ' line order, and the trailing space of each is part of the blue span. Select is
        ' zero-based, hence Pos - 1; the position comes straight from Conjugaison.Text, so
        ' line-break storage does not shift it.
        Do
            ' Recherche une occurence 
            Pos = InStr(Pos + 1, Me.Conjugaison.Text, trX(j))
            lg = trX(j).Length
            ' Sélectionner dans le texte ...
            Me.Conjugaison.Select(Pos - 1, lg)
            ' ... et mettre en bleu
            Me.Conjugaison.SelectionColor = Color.Blue
            j = j + 1
        Loop While j <= 5
    End Sub
    Private Sub PlusParfait_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PlusParfait.Click
        Dim trX As String()
        ' Same construction and blue coloring as Passe_Click; only the auxiliary forms differ.
        trX = New String() {"eusse ", "eusses ", "eût ", "eussions ", "eussiez ", "eussent "}
        Dim dist As String()
        dist = New String() {"que j' 		", "que tu 		", "qu'il, elle, on ", "que nous 	", "que vous 	", "qu'ils, elles 	"}
        Dim texte As String = ""
        Dim i As Integer
        For i = 0 To 5
            texte = texte & dist(i) & vbTab & trX(i) & Me.participe.Text & vbCrLf
        Next i
        Me.Conjugaison.Text = texte
        ' Mettre en couleur les terminaisons
        Dim Pos As Integer = 1
        Dim lg As Integer
        Dim j As Integer = 0
        Do
            ' Recherche une occurence 
            Pos = InStr(Pos + 1, Me.Conjugaison.Text, trX(j))
            lg = trX(j).Length
            ' Sélectionner dans le texte ...
            Me.Conjugaison.Select(Pos - 1, lg)
            ' ... et mettre en bleu
            Me.Conjugaison.SelectionColor = Color.Blue
            j = j + 1
        Loop While j <= 5
    End Sub
    Private Sub presentC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles presentC.Click
        Dim dist As String()
        Dim trX As String()
        ' Endings are padded to seven characters ("iraient" fills the width with no padding), so
        ' the selection below uses Pos - 8 and length 7, as in imparfait_Click_1.
        trX = New String() {"irais  ", "irais  ", "irait  ", "irions ", "iriez  ", "iraient"}
        ' Pronouns without "que"; index 6 is the elided "j'" for verbs starting with a vowel.
        dist = New String() {"je 		", "tu 		", "il, elle, on ", "nous 	", "vous 	", "ils, elles 	", "j' 		"}
        Dim texte As String = ""
        Dim i As Integer
        For i = 0 To 5
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And i = 0 Then
                texte = texte & dist(6) & vbTab & Me.radical.Text & trX(i) & vbCrLf
            Else
                texte = texte & dist(i) & vbTab & Me.radical.Text & trX(i) & vbCrLf
            End If
        Next i
        Me.Conjugaison.Text = texte
        ' Mettre en couleur les terminaisons
        Dim Pos As Integer = 1
        Do Until Pos = 0
            ' Recherche une occurence 
            Pos = InStr(Pos + 1, Me.Conjugaison.Text, vbLf)
            If Pos = 0 Then Exit Do
            ' Sélectionner dans le texte ...
            Me.Conjugaison.Select(Pos - 8, 7)
            ' ... et mettre en rouge
            Me.Conjugaison.SelectionColor = Color.Red
        Loop
    End Sub
    Private Sub PasseC1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseC1.Click
        Dim trX As String()
        ' Index 0 is already "j'", since every auxiliary here starts with a vowel.
        trX = New String() {"aurais ", "aurais ", "aurait ", "aurions ", "auriez ", "auraient "}
        Dim dist As String()
        dist = New String() {"j' 		", "tu 		", "il, elle, on ", "nous 	", "vous 	", "ils, elles 	"}
        Dim texte As String = ""
        Dim i As Integer
        For i = 0 To 5
            texte = texte & dist(i) & vbTab & trX(i) & Me.participe.Text & vbCrLf
        Next i
        Me.Conjugaison.Text = texte
        ' Mettre en couleur les terminaisons
        Dim Pos As Integer = 1
        Dim lg As Integer
        Dim j As Integer = 0
        Do
            ' Recherche une occurence 
            Pos = InStr(Pos + 1, Me.Conjugaison.Text, trX(j))
            lg = trX(j).Length
            ' Sélectionner dans le texte ...
            Me.Conjugaison.Select(Pos - 1, lg)
            ' ... et mettre en bleu
            Me.Conjugaison.SelectionColor = Color.Blue
            j = j + 1
        Loop While j <= 5
    End Sub
    Private Sub PasseC2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseC2.Click
        Dim trX As String()
        ' Same auxiliaries as PlusParfait_Click, but with pronouns without "que".
        trX = New String() {"eusse ", "eusses ", "eût ", "eussions ", "eussiez ", "eussent "}
        Dim dist As String()
        dist = New String() {"j' 		", "tu 		", "il, elle, on ", "nous 	", "vous 	", "ils, elles 	"}
        Dim texte As String = ""
        Dim i As Integer
        For i = 0 To 5
            texte = texte & dist(i) & vbTab & trX(i) & Me.participe.Text & vbCrLf
        Next i
        Me.Conjugaison.Text = texte
        ' Mettre en couleur les terminaisons
        Dim Pos As Integer = 1
        Dim lg As Integer
        Dim j As Integer = 0
        Do
            ' Recherche une occurence 
            Pos = InStr(Pos + 1, Me.Conjugaison.Text, trX(j))
            lg = trX(j).Length
            ' Sélectionner dans le texte ...
            Me.Conjugaison.Select(Pos - 1, lg)
            ' ... et mettre en bleu
            Me.Conjugaison.SelectionColor = Color.Blue
            j = j + 1
        Loop While j <= 5
    End Sub
    Private Sub TroisiemeFuirS_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' Runs on every activation, so the tables always reflect the current value of Aconjuguer.
        Me.infinitif.Text = ModuleTroisiemeGroupe.Aconjuguer
        ' Drops the last two letters: "fuir" gives radical "fu" and participle "fui". The
        ' infinitive needs at least two characters, or Substring raises an exception.
        Me.radical.Text = Me.infinitif.Text.Substring(0, Len(Me.infinitif.Text) - 2)
        Me.participe.Text = Me.radical.Text & "i"
        ' Read only by present_Click, imparfait_Click_1 and presentC_Click to pick the elided
        ' pronoun.
        premiereL = Me.infinitif.Text.Substring(0, 1)
    End Sub
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        ' Closes the TroisiemeFuir form as well as this one.
        TroisiemeFuir.Close()
        Me.Close()
    End Sub

End Class
