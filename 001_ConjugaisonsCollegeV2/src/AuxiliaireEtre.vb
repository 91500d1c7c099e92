''' <summary>
''' Displays the conjugation of the French verb être in the Conjugaison rich text box, with one
''' button for each tense. Each tense handler fills local arrays and joins them into lines of
''' pronoun, tab and verb form. The imperative lines have no pronoun. The handler then replaces the
''' box's text and colors the verb forms. Simple tenses are colored red by counting back from each
''' line feed. Compound tenses are colored blue by searching for the avoir form placed before the
''' text of participe. The handlers share no state beyond the box, which each click overwrites, and
''' two more buttons open the AuxiliaireEtreS form and close both forms.
''' </summary>
Public Class AuxiliaireEtre

#Region "Indicatif"
    Private Sub present_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles present.Click
        Dim C As Integer
        Dim P, S As String
        Dim Pr(5), Sg(5) As String
        ' Each form is padded with trailing spaces to exactly 6 characters, the width the coloring
        ' loop selects, so a form longer than 6 would be cut off in red.
        Sg(0) = "suis  "
        Sg(1) = "es    "
        Sg(2) = "est   "
        Sg(3) = "sommes"
        Sg(4) = "êtes  "
        Sg(5) = "sont  "
        ' Spaces and tabs in the pronouns only line up the column; the coloring never measures
        ' them, since it counts back from the line end.
        Pr(0) = "je 		"
        Pr(1) = "tu 		"
        Pr(2) = "il, elle, on "
        Pr(3) = "nous 	"
        Pr(4) = "vous 	"
        Pr(5) = "ils, elles 	"
        P = ""
        For C = 0 To 5
            S = Sg(C)
            ' The form always sits directly before the line break, which is what lets the loop
            ' below find it without searching for the word.
            P = P & Pr(C) & vbTab & S & vbNewLine
        Next C

        Conjugaison.Text = P

        'colorer les auxiliaires
        C = 1
        ' C keeps the 1-based position of the last line feed found; starting at 1 makes the first
        ' search begin at position 2, and InStr returning 0 after the sixth line ends the loop.
        Do While C <> 0
            C = InStr(C + 1, Conjugaison.Text, vbLf) ' chaque auxiliaire est suivi d'un Retour chariot
            If C = 0 Then Exit Do
            ' The offset assumes each line ends with a single LF in the box's text: an LF at
            ' 1-based C has 0-based index C-1, so the 6-character form starts at C-7, e.g. an LF
            ' found at 13 gives Select(6, 6), indices 6 to 11.
            Conjugaison.Select(C - 7, 6)
            Conjugaison.SelectionColor = Color.Red ' chaque auxiliaire a 6 lettres
        Loop
    End Sub
    
    Private Sub imparfait_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imparfait.Click
        Dim C As Integer
        Dim P, S As String
        Dim Pr(5), Sg(5) As String

        'trouver les verbes ce ce groupe
        Sg(0) = "étais  "
        ' Padded to 7 characters because étaient is 7 long; the coloring below therefore uses
        ' length 7 and starts at C-8.
        Sg(1) = "étais  "
        Sg(2) = "était  "
        Sg(3) = "étions "
        Sg(4) = "étiez  "
        Sg(5) = "étaient"

        ' j' instead of je because every imperfect form starts with a vowel.
        Pr(0) = "j' 		"
        Pr(1) = "tu 		"
        Pr(2) = "il, elle, on "
        Pr(3) = "nous 	"
        Pr(4) = "vous 	"
        Pr(5) = "ils, elles 	"

        P = ""
        For C = 0 To 5
            S = Sg(C)
            P = P & Pr(C) & vbTab & S & vbNewLine
        Next C

        Conjugaison.Text = P

        'colorer les auxiliaires
        C = 1
        Do While C <> 0
            C = InStr(C + 1, Conjugaison.Text, vbLf) ' chaque auxiliaire est suivi d'un Retour chariot
            If C = 0 Then Exit Do
            Conjugaison.Select(C - 8, 7)
            Conjugaison.SelectionColor = Color.Red ' chaque auxiliaire a 7 lettres
        Loop
    End Sub
    
    Private Sub futur_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles futur.Click
        Dim C As Integer
        Dim P, S As String
        Dim Pr(5), Sg(5) As String
        ' Padded to 6 like the present, so the same C-7 and 6 offsets apply unchanged.
        Sg(0) = "serai "
        Sg(1) = "seras "
        Sg(2) = "sera  "
        Sg(3) = "serons"
        Sg(4) = "serez "
        Sg(5) = "seront"
        Pr(0) = "je 		"
        Pr(1) = "tu 		"
        Pr(2) = "il, elle, on "
        Pr(3) = "nous 	"
        Pr(4) = "vous 	"
        Pr(5) = "ils, elles 	"
        P = ""
        For C = 0 To 5
            S = Sg(C)
            P = P & Pr(C) & vbTab & S & vbNewLine
        Next C

        Conjugaison.Text = P

        'colorer les auxiliaires
        C = 1
        Do While C <> 0
            C = InStr(C + 1, Conjugaison.Text, vbLf) ' chaque auxiliaire est suivi d'un Retour chariot
            If C = 0 Then Exit Do
            Conjugaison.Select(C - 7, 6)
            Conjugaison.SelectionColor = Color.Red ' chaque auxiliaire a 6 lettres
        Loop
    End Sub
    
    Private Sub imperatif_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imperatif.Click
        Dim C As Integer
        Dim P As String
        Dim Sg(2) As String

        'trouver les verbes ce ce groupe
        Sg(0) = "  sois  "
        Sg(1) = "  soyons"
        Sg(2) = "  soyez "

        P = ""
        For C = 0 To 2
            ' No pronoun column: each line is only the indented form and a line break.
            P = P & Sg(C) & vbNewLine
        Next C

        Conjugaison.Text = P

        'colorer les auxiliaires
        C = 1
        Do While C <> 0
            C = InStr(C + 1, Conjugaison.Text, vbLf) ' chaque auxiliaire est suivi d'un Retour chariot
            If C = 0 Then Exit Do
            ' Every imperative entry is 8 characters with two leading spaces, so the last 6 before
            ' the LF are sois plus two spaces, soyons, and soyez plus one space, and the indent is
            ' never colored.
            Conjugaison.Select(C - 7, 6)
            Conjugaison.SelectionColor = Color.Red ' chaque auxiliaire a 6 lettres
        Loop
    End Sub
    
    Private Sub PasseSimple_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseSimple.Click
        Dim C As Integer
        Dim P, S As String
        Dim Pr(5), Sg(5) As String
        ' Padded to 6, the width of furent, to match Select(C - 7, 6) below.
        Sg(0) = "fus   "
        Sg(1) = "fus   "
        Sg(2) = "fut   "
        Sg(3) = "fûmes "
        Sg(4) = "fûtes "
        Sg(5) = "furent"
        Pr(0) = "je 		"
        Pr(1) = "tu 		"
        Pr(2) = "il, elle, on "
        Pr(3) = "nous 	"
        Pr(4) = "vous 	"
        Pr(5) = "ils, elles 	"
        P = ""
        For C = 0 To 5
            S = Sg(C)
            P = P & Pr(C) & vbTab & S & vbNewLine
        Next C

        Conjugaison.Text = P

        'colorer les auxiliaires
        C = 1
        Do While C <> 0
            C = InStr(C + 1, Conjugaison.Text, vbLf) ' chaque auxiliaire est suivi d'un Retour chariot
            If C = 0 Then Exit Do
            Conjugaison.Select(C - 7, 6)
            Conjugaison.SelectionColor = Color.Red ' chaque auxiliaire a 6 lettres
        Loop
    End Sub

    Private Sub PasseCompose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseCompose.Click
        Dim Sg(5) As String
        Dim I, J, K As Integer
        Dim P As String
        Dim Pr(5) As String

        'trouver les verbes ce ce groupe
        Sg(0) = "ai "
        ' Compound tenses of être are built on avoir, and each form keeps one trailing space that
        ' separates it from the participe text and is counted in the colored length.
        Sg(1) = "as "
        Sg(2) = "a "
        Sg(3) = "avons "
        Sg(4) = "avez "
        Sg(5) = "ont "

        ' j' because ai, the first form, starts with a vowel.
        Pr(0) = "j' 		"
        Pr(1) = "tu 		"
        Pr(2) = "il, elle, on "
        Pr(3) = "nous 	"
        Pr(4) = "vous 	"
        Pr(5) = "ils, elles 	"

        P = ""
        For I = 0 To 5
            ' The participe text follows the auxiliary, so the line end no longer locates the
            ' form, and the coloring searches for each form instead.
            P = P & Pr(I) & vbTab & Sg(I) & participe.Text & vbNewLine
        Next I
        Conjugaison.Text = P

        'colorer les auxiliaires
        I = 1 : K = 0
        Do
            ' Each search starts one past the previous match, so form K is looked for after form
            ' K-1 and the matches follow line order; starting at 2 skips the first character,
            ' which belongs to a pronoun.
            I = InStr(I + 1, Conjugaison.Text, Sg(K))
            J = Sg(K).Length
            ' InStr is 1-based and Select is 0-based, hence I - 1, e.g. ai found at 7 selects 3
            ' characters from index 6, the space included.
            Conjugaison.Select(I - 1, J)
            Conjugaison.SelectionColor = Color.Blue
            K += 1
        Loop Until K > 5
    End Sub
   
    Private Sub PlusParfait_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PlusParfait.Click
        Dim Sg(5) As String
        Dim I, J, K As Integer
        Dim P As String
        Dim Pr(5) As String

        'trouver les verbes ce ce groupe
        Sg(0) = "avais "
        ' Same layout and search as the passé composé, using the imperfect of avoir; the loop
        ' colors one match for each of the six entries.
        Sg(1) = "avais "
        Sg(2) = "avait "
        Sg(3) = "avions "
        Sg(4) = "aviez "
        Sg(5) = "avaient "

        Pr(0) = "j' 		"
        Pr(1) = "tu 		"
        Pr(2) = "il, elle, on "
        Pr(3) = "nous 	"
        Pr(4) = "vous 	"
        Pr(5) = "ils, elles 	"

        P = ""
        For I = 0 To 5
            P = P & Pr(I) & vbTab & Sg(I) & participe.Text & vbNewLine
        Next I
        Conjugaison.Text = P

        'colorer les auxiliaires
        I = 1 : K = 0
        Do
            I = InStr(I + 1, Conjugaison.Text, Sg(K))
            J = Sg(K).Length
            Conjugaison.Select(I - 1, J)
            Conjugaison.SelectionColor = Color.Blue
            K += 1
        Loop Until K > 5
    End Sub
 
    Private Sub PasseAnterieur_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseAnterieur.Click
        Dim Sg(5) As String
        Dim I, J, K As Integer
        Dim P As String
        Dim Pr(5) As String

        'trouver les verbes ce ce groupe
        Sg(0) = "eus "
        ' Passé simple forms of avoir, each followed by the participe text and colored by the same
        ' forward search.
        Sg(1) = "eus "
        Sg(2) = "eut "
        Sg(3) = "eûmes "
        Sg(4) = "eûtes "
        Sg(5) = "eurent "

        Pr(0) = "j' 		"
        Pr(1) = "tu 		"
        Pr(2) = "il, elle, on "
        Pr(3) = "nous 	"
        Pr(4) = "vous 	"
        Pr(5) = "ils, elles 	"

        P = ""
        For I = 0 To 5
            P = P & Pr(I) & vbTab & Sg(I) & participe.Text & vbNewLine
        Next I
        Conjugaison.Text = P

        'colorer les auxiliaires
        I = 1 : K = 0
        Do
            I = InStr(I + 1, Conjugaison.Text, Sg(K))
            J = Sg(K).Length
            Conjugaison.Select(I - 1, J)
            Conjugaison.SelectionColor = Color.Blue
            K += 1
        Loop Until K > 5
    End Sub

    Private Sub FuturAnterieur_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FuturAnterieur.Click
        Dim Sg(5) As String
        Dim I, J, K As Integer
        Dim P As String
        Dim Pr(5) As String

        'trouver les verbes ce ce groupe
        Sg(0) = "aurai "
        ' Future forms of avoir, handled exactly like the other compound tenses.
        Sg(1) = "auras "
        Sg(2) = "aura "
        Sg(3) = "aurons "
        Sg(4) = "aurez "
        Sg(5) = "auront "

        Pr(0) = "j' 		"
        Pr(1) = "tu 		"
        Pr(2) = "il, elle, on "
        Pr(3) = "nous 	"
        Pr(4) = "vous 	"
        Pr(5) = "ils, elles 	"

        P = ""
        For I = 0 To 5
            P = P & Pr(I) & vbTab & Sg(I) & participe.Text & vbNewLine
        Next I
        Conjugaison.Text = P

        'colorer les auxiliaires
        I = 1 : K = 0
        Do
            I = InStr(I + 1, Conjugaison.Text, Sg(K))
            J = Sg(K).Length
            Conjugaison.Select(I - 1, J)
            Conjugaison.SelectionColor = Color.Blue
            K += 1
        Loop Until K > 5
    End Sub
#End Region

    Private Sub BtnSubjonctif_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSubjonctif.Click
        ' Opens the AuxiliaireEtreS form through its default instance while this form stays open.
        AuxiliaireEtreS.Show()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' AuxiliaireEtreS is closed first so it does not stay on screen after this form, from
        ' which it was opened, is closed.
        AuxiliaireEtreS.Close()
        Me.Close()
    End Sub
End Class
