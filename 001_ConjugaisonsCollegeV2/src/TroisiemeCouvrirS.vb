Public Class TroisiemeCouvrirS
    ''' <summary>
    ''' Set from the first character of the infinitive by Verbes_SelectedIndexChanged and by the
    ''' Activated handler; the simple-tense buttons read it to choose the elided subject.
    ''' </summary>
    Dim premiereL As String 'variable qui contiendra la première lettre du verbe saisi par l'utilisateur.

    ''' <summary>
    ''' Builds six lines of subject, tab, radical, ending and CR LF, then colours the endings red.
    ''' The radical has lost "rir", so every ending starts with "r": "couv" &amp; "re" gives
    ''' "couvre".
    ''' </summary>
    Private Sub present_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles present.Click
        ' Every ending is padded with spaces to exactly 5 characters. The colouring below relies
        ' on that fixed width, so changing an ending's length shifts the coloured range.
        Dim Terminaison(5) As String
        Terminaison(0) = "re   "
        Terminaison(1) = "res  "
        Terminaison(2) = "re   "
        Terminaison(3) = "rions"
        Terminaison(4) = "riez "
        Terminaison(5) = "rent "

        Dim Personne(6) As String
        Personne(0) = "que je 		"
        Personne(1) = "que tu 		"
        Personne(2) = "qu'il, elle, on "
        Personne(3) = "que nous 	"
        Personne(4) = "que vous 	"
        Personne(5) = "qu'ils, elles 	"
        ' Used only in place of Personne(0), when the verb starts with a vowel: "ouvrir" gives
        ' "que j'" followed by "ouvre".
        Personne(6) = "que j' 		"
        Dim ligne As String = "" 'Déclaration d'une variable 
        Dim Cpt As Integer
        For Cpt = 0 To 5
            ' Only lowercase a, e, i, o, u and é count as vowels here, and the comparison is
            ' case-sensitive.
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And Cpt = 0 Then 'Si la première lettre du verbe est une voyelle donc avant de conjuguer on remplace "que je" par "que j" c'est de l'élision
                'car pas d'accord avec en français (que j'aille et non que je aille)
                ligne = ligne & Personne(6) & Chr(9) & radical.Text & Terminaison(Cpt) & Chr(13) & Chr(10)
            Else
                ligne = ligne & Personne(Cpt) & Chr(9) & radical.Text & Terminaison(Cpt) & Chr(13) & Chr(10)
            End If
        Next
        Conjugaison.Text = ligne
        'Coloration des terminaisons
        Dim var As Integer = 1
        While (var <> 0)
            var = InStr(var + 1, Conjugaison.Text, Chr(10), CompareMethod.Binary)
            ' Every line, the last one included, ends with a line feed, so six endings are
            ' coloured before InStr returns 0.
            If var = 0 Then Exit While
            ' InStr is 1-based and Select is 0-based, so var - 1 is the index of the line feed and
            ' var - 6 is the first of the five characters just before it. The RichTextBox keeps
            ' only the LF of each CR LF, so no CR sits between the ending and the line feed.
            Conjugaison.Select(var - 6, 5) 'On choisit les caractères à exploiter, var-6 car il y a 6 caractères à prendre 
            Conjugaison.SelectionColor = Color.Red 'On change la couleur de 5 caractères soit la terminaison des verbes
        End While
    End Sub

    Private Sub imparfait_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imparfait.Click
        ' Same scheme as present_Click, but the endings are padded to 8 characters ("rissions" is
        ' the longest), hence var - 9 and a length of 8.
        Dim Terminaison(5) As String
        Terminaison(0) = "risse   "
        Terminaison(1) = "risses  "
        Terminaison(2) = "rît     "
        Terminaison(3) = "rissions"
        Terminaison(4) = "rissiez "
        Terminaison(5) = "rissent "

        Dim Personne(6) As String 'On déclare un tableau de string de 7 valeurs car 7 personnes
        Personne(0) = "que je 		"
        Personne(1) = "que tu 		"
        Personne(2) = "qu'il, elle, on "
        Personne(3) = "que nous 	"
        Personne(4) = "que vous 	"
        Personne(5) = "qu'ils, elles 	"
        Personne(6) = "que j' 		"
        Dim ligne As String = "" 'Déclaration d'une variable 
        Dim Cpt As Integer
        For Cpt = 0 To 5
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And Cpt = 0 Then 'Si la première lettre du verbe est une voyelle donc avant de conjuguer on remplace "que je" par "que j" c'est de l'élision
                'car pas d'accord avec en français (que j'aille et non que je aille)
                ligne = ligne & Personne(6) & Chr(9) & radical.Text & Terminaison(Cpt) & Chr(13) & Chr(10)
            Else
                ligne = ligne & Personne(Cpt) & Chr(9) & radical.Text & Terminaison(Cpt) & Chr(13) & Chr(10)
            End If
        Next
        Conjugaison.Text = ligne
        Dim var As Integer = 1
        While (var <> 0)
            var = InStr(var + 1, Conjugaison.Text, Chr(10), CompareMethod.Binary)
            If var = 0 Then Exit While
            Conjugaison.Select(var - 9, 8) 'On choisit les caractères à exploiter, var-9 car il y a 8 caractères à prendre
            Conjugaison.SelectionColor = Color.Red 'On change la couleur de 8 caractères soit la terminaison des verbes
        End While
    End Sub

    ''' <summary>
    ''' Compound tense: auxiliary, then participle. The first subject is always "que j'" because
    ''' every form of the auxiliary starts with a vowel, so premiereL is not checked.
    ''' </summary>
    Private Sub Passe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Passe.Click
        Dim PassesL(5) As String 'tableau qui contiendra les terminaisons
        Dim CptPasseL As Integer
        PassesL(0) = "aie "
        PassesL(1) = "aies "
        PassesL(2) = "ait "
        PassesL(3) = "ayons "
        PassesL(4) = "ayez "
        PassesL(5) = "aient "

        Dim Personne(5) As String 'tableau qui contiendra les sujets
        Dim CptPers As Integer
        Personne(0) = "que j' 		"
        Personne(1) = "que tu 		"
        Personne(2) = "qu'il, elle, on "
        Personne(3) = "que nous 	"
        Personne(4) = "que vous 	"
        Personne(5) = "qu'ils, elles 	"
        Dim ligne As String = "" 'Chaîne qui contiendra la conjugaison


        'On remplit la chaîne avec les sujets suivis des participes passés et auxiliaire correspondants
        For CptPers = 0 To 5
            ligne = ligne & Personne(CptPers) & Chr(9) & PassesL(CptPers) & participe.Text & Chr(13) & Chr(10)
        Next
        Conjugaison.Text = ligne 'On affiche la chaîne

        'Coloration des auxiliaires et participes passés conjugués
        Dim var As Integer = 1
        Dim nbC As Integer 'var contenant le nombre de caractère qui constitue les auxiliaires et participes passés 
        For CptPasseL = 0 To 5 'cpt est compteur que l'on utilise pour la recherche de chaque auxiliaire et participe conjugué
            ' Each search starts just after the previous match, so the auxiliaries are found line
            ' by line, in order.
            var = InStr(var + 1, Conjugaison.Text, PassesL(CptPasseL), CompareMethod.Binary)
            nbC = PassesL(CptPasseL).Length
            ' Only the auxiliary and its trailing space are coloured; the participle after it
            ' keeps the default colour.
            Conjugaison.Select(var - 1, nbC) 'nbC est égale au nombre de caractère à colorier 
            Conjugaison.SelectionColor = Color.Blue
        Next
    End Sub

    Private Sub PlusParfait_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PlusParfait.Click
        Dim PassesL(5) As String 'tableau qui contiendra les terminaisons
        Dim CptPasseL As Integer
        PassesL(0) = "eusse "
        PassesL(1) = "eusses "
        PassesL(2) = "eût "
        PassesL(3) = "eussions "
        PassesL(4) = "eussiez "
        PassesL(5) = "eussent "

        Dim Personne(5) As String 'tableau qui contiendra les sujets
        Dim CptPers As Integer
        Personne(0) = "que j' 		"
        Personne(1) = "que tu 		"
        Personne(2) = "qu'il, elle, on "
        Personne(3) = "que nous 	"
        Personne(4) = "que vous 	"
        Personne(5) = "qu'ils, elles 	"
        Dim ligne As String = "" 'Chaîne qui contiendra la conjugaison


        'On remplit la chaîne avec les sujets suivis des participes passés et auxiliaire correspondants
        For CptPers = 0 To 5
            ligne = ligne & Personne(CptPers) & Chr(9) & PassesL(CptPers) & participe.Text & Chr(13) & Chr(10)
        Next
        Conjugaison.Text = ligne 'On affiche la chaîne

        'Coloration des auxiliaires et participes passés conjugués
        Dim var As Integer = 1
        Dim nbC As Integer 'var contenant le nombre de caractère qui constitue les auxiliaires et participes passés 
        For CptPasseL = 0 To 5 'cpt est compteur que l'on utilise pour la recherche de chaque auxiliaire et participe conjugué
            var = InStr(var + 1, Conjugaison.Text, PassesL(CptPasseL), CompareMethod.Binary)
            nbC = PassesL(CptPasseL).Length
            Conjugaison.Select(var - 1, nbC) 'nbC est égale au nombre de caractère à colorier 
            Conjugaison.SelectionColor = Color.Blue
        Next
    End Sub

    Private Sub presentC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles presentC.Click
        ' Endings are padded to 8 characters; "riraient" already fills that width, so it has no
        ' padding.
        Dim Terminaison(5) As String
        Terminaison(0) = "rirais  "
        Terminaison(1) = "rirais  "
        Terminaison(2) = "rirait  "
        Terminaison(3) = "ririons "
        Terminaison(4) = "ririez  "
        Terminaison(5) = "riraient"

        Dim Personne(6) As String
        Personne(0) = "je 		"
        Personne(1) = "tu 		"
        Personne(2) = "il, elle, on "
        Personne(3) = "nous 	"
        Personne(4) = "vous 	"
        Personne(5) = "ils, elles 	"
        Personne(6) = "j' 		"
        Dim ligne As String = "" 'Déclaration d'une variable 
        Dim Cpt As Integer
        For Cpt = 0 To 5
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And Cpt = 0 Then 'Si la première lettre du verbe est une voyelle donc avant de conjuguer on remplace "je" par "j" c'est de l'élision
                'car pas d'accord avec en français (j'irais et non je irais)
                ligne = ligne & Personne(6) & Chr(9) & radical.Text & Terminaison(Cpt) & Chr(13) & Chr(10)
            Else
                ligne = ligne & Personne(Cpt) & Chr(9) & radical.Text & Terminaison(Cpt) & Chr(13) & Chr(10)
            End If
        Next
        Conjugaison.Text = ligne
        'Coloration des terminaisons
        Dim var As Integer = 1
        While (var <> 0)
            var = InStr(var + 1, Conjugaison.Text, Chr(10), CompareMethod.Binary)
            If var = 0 Then Exit While
            Conjugaison.Select(var - 9, 8) 'On choisit les caractères à exploiter, var-9 car il y a 8 caractères à prendre 
            Conjugaison.SelectionColor = Color.Red 'On change la couleur de 8 caractères soit la terminaison des verbes
        End While
    End Sub

    Private Sub PasseC1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseC1.Click
        Dim PassesL(5) As String 'tableau qui contiendra les terminaisons
        Dim CptPasseL As Integer
        PassesL(0) = "aurais "
        PassesL(1) = "aurais "
        PassesL(2) = "aurait "
        PassesL(3) = "aurions "
        PassesL(4) = "auriez "
        PassesL(5) = "auraient "

        Dim Personne(5) As String 'tableau qui contiendra les sujets
        Dim CptPers As Integer
        Personne(0) = "j' 		"
        Personne(1) = "tu 		"
        Personne(2) = "il, elle, on "
        Personne(3) = "nous 	"
        Personne(4) = "vous 	"
        Personne(5) = "ils, elles 	"
        Dim ligne As String = "" 'Chaîne qui contiendra la conjugaison


        'On remplit la chaîne avec les sujets suivis des participes passés et auxiliaire correspondants
        For CptPers = 0 To 5
            ligne = ligne & Personne(CptPers) & Chr(9) & PassesL(CptPers) & participe.Text & Chr(13) & Chr(10)
        Next
        Conjugaison.Text = ligne 'On affiche la chaîne

        'Coloration des auxiliaires et participes passés conjugués
        Dim var As Integer = 1
        Dim nbC As Integer 'var contenant le nombre de caractère qui constitue les auxiliaires et participes passés 
        For CptPasseL = 0 To 5 'cpt est compteur que l'on utilise pour la recherche de chaque auxiliaire et participe conjugué
            ' "aurais " appears on the first two lines; because each search restarts after the
            ' previous match, the second search finds the second line instead of colouring the
            ' first one again.
            var = InStr(var + 1, Conjugaison.Text, PassesL(CptPasseL), CompareMethod.Binary)
            nbC = PassesL(CptPasseL).Length
            Conjugaison.Select(var - 1, nbC) 'nbC est égale au nombre de caractère à colorier 
            Conjugaison.SelectionColor = Color.Blue
        Next
    End Sub

    Private Sub PasseC2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseC2.Click
        Dim PassesL(5) As String 'tableau qui contiendra les terminaisons
        Dim CptPasseL As Integer
        PassesL(0) = "eusse "
        PassesL(1) = "eusses "
        PassesL(2) = "eût "
        PassesL(3) = "eussions "
        PassesL(4) = "eussiez "
        PassesL(5) = "eussent "

        Dim Personne(5) As String 'tableau qui contiendra les sujets
        Dim CptPers As Integer
        Personne(0) = "j' 		"
        Personne(1) = "tu 		"
        Personne(2) = "il, elle, on "
        Personne(3) = "nous 	"
        Personne(4) = "vous 	"
        Personne(5) = "ils, elles 	"
        Dim ligne As String = "" 'Chaîne qui contiendra la conjugaison


        'On remplit la chaîne avec les sujets suivis des participes passés et auxiliaire correspondants
        For CptPers = 0 To 5
            ligne = ligne & Personne(CptPers) & Chr(9) & PassesL(CptPers) & participe.Text & Chr(13) & Chr(10)
        Next
        Conjugaison.Text = ligne 'On affiche la chaîne

        'Coloration des auxiliaires et participes passés conjugués
        Dim var As Integer = 1
        Dim nbC As Integer 'var contenant le nombre de caractère qui constitue les auxiliaires et participes passés 
        For CptPasseL = 0 To 5 'cpt est compteur que l'on utilise pour la recherche de chaque auxiliaire et participe conjugué
            var = InStr(var + 1, Conjugaison.Text, PassesL(CptPasseL), CompareMethod.Binary)
            nbC = PassesL(CptPasseL).Length
            Conjugaison.Select(var - 1, nbC) 'nbC est égale au nombre de caractère à colorier 
            Conjugaison.SelectionColor = Color.Blue
        Next
    End Sub

    ''' <summary>
    ''' The radical is the infinitive minus its last three letters ("rir"), and the participle adds
    ''' "ert": "offrir" gives "off" and "offert", "souffrir" gives "souff" and "souffert".
    ''' </summary>
    Private Sub Verbes_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Verbes.SelectedIndexChanged
        infinitif.Text = Verbes.SelectedItem.ToString
        Aconjuguer = infinitif.Text
        ' An infinitive shorter than 3 characters makes Substring throw.
        radical.Text = infinitif.Text.Substring(0, Len(infinitif.Text) - 3)
        participe.Text = radical.Text & "ert"
        premiereL = infinitif.Text.Substring(0, 1) 'première lettre du verbe 
    End Sub

    ''' <summary>
    ''' Activated fires each time the form becomes active again, so this puts Aconjuguer back in
    ''' infinitif and recomputes the radical, the participle and premiereL; Verbes stores its
    ''' choice in Aconjuguer.
    ''' </summary>
    Private Sub TroisiemeCouvrirS_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        infinitif.Text = Aconjuguer
        radical.Text = infinitif.Text.Substring(0, Len(infinitif.Text) - 3)
        participe.Text = radical.Text & "ert"
        premiereL = infinitif.Text.Substring(0, 1) 'première lettre du verbe 
    End Sub
End Class
