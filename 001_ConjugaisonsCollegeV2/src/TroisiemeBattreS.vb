Public Class TroisiemeBattreS
    ''' <summary>
    ''' Stays empty until a verb is loaded, and then no elision happens.
    ''' </summary>
    Dim premiereL As String
    Private Sub present_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles present.Click
        'présent du subjonctif
        Dim i As Int32
        ' Every ending is padded to six characters so a fixed-length selection before each line
        ' break covers exactly the ending.
        Dim Terminaison() As String = {"tte   ", "ttes  ", "tte   ", "ttions", "ttiez ", "ttent "}
        Dim Pronom() As String = {"que je " & Chr(9) & Chr(9), "que tu " & Chr(9) & Chr(9), "qu'il, elle, on ", "que nous " & Chr(9), "que vous " & Chr(9), "qu'ils, elles " & Chr(9), "que j' " & Chr(9) & Chr(9)}
        Dim Conju As String = ""
        i = 0
        Do
            ' Elision applies only to the first person singular (i = 0), for example abattre gives
            ' "que j' abatte". Pronom(6) exists only for this case.
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And i = 0 Then
                Conju = Conju & Pronom(6) & Chr(9) & radical.Text & Terminaison(i) & Chr(13) & Chr(10)
            Else
                Conju = Conju & Pronom(i) & Chr(9) & radical.Text & Terminaison(i) & Chr(13) & Chr(10)
            End If
            i = i + 1
        Loop While i <= 5
        Conjugaison.Text = Conju
        'Les trois bouts de codes suivant permettent de colorier le texte saisie
        i = 1
        ' Starting at 1 makes the first search begin at position 2. The loop ends when no further
        ' line feed is found, after the sixth line.
        While i <> 0
            i = InStr(i + 1, Conjugaison.Text, Chr(10))
            If i = 0 Then Exit While
            ' InStr is 1-based, so the line feed sits at 0-based index i - 1 and the six
            ' characters before it start at i - 7. This relies on the box holding each line break
            ' as a single line feed, so the padded ending sits right before it.
            Conjugaison.Select(i - 7, 6)                    ' sélectionne la chaine (le numéro du premier caractère puis la longueur de la chaine)
            Conjugaison.SelectionColor = Color.Red
        End While
    End Sub

    Private Sub imparfait_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imparfait.Click
        'imparfait du subjonctif
        Dim i As Int32
        ' Endings are padded to nine characters, the length of "ttissions", to match the selection
        ' length below.
        Dim Terminaison() As String = {"ttisse   ", "ttisses  ", "ttît     ", "ttissions", "ttissiez ", "ttissent "}
        Dim Pronom() As String = {"que je " & Chr(9) & Chr(9), "que tu " & Chr(9) & Chr(9), "qu'il, elle, on ", "que nous " & Chr(9), "que vous " & Chr(9), "qu'ils, elles " & Chr(9), "que j' " & Chr(9) & Chr(9)}
        Dim Conju As String = ""
        i = 0
        Do
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And i = 0 Then
                Conju = Conju & Pronom(6) & Chr(9) & radical.Text & Terminaison(i) & Chr(13) & Chr(10)
            Else
                Conju = Conju & Pronom(i) & Chr(9) & radical.Text & Terminaison(i) & Chr(13) & Chr(10)
            End If
            i = i + 1
        Loop While i <= 5
        Conjugaison.Text = Conju
        'Les trois bouts de codes suivant permettent de colorier le texte saisie
        i = 1
        While i <> 0
            i = InStr(i + 1, Conjugaison.Text, Chr(10))
            If i = 0 Then Exit While
            Conjugaison.Select(i - 10, 9)                    ' sélectionne la chaine (le numéro du premier caractère puis la longueur de la chaine)
            Conjugaison.SelectionColor = Color.Red
        End While
    End Sub

    Private Sub Passe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Passe.Click
        'passé du subjonctif
        Dim i As Int32
        Dim Terminaison() As String = {"aie ", "aies ", "ait ", "ayons ", "ayez ", "aient "}
        ' The first person always takes "que j'" here because the auxiliary "aie" starts with a
        ' vowel, so no verb test is needed.
        Dim Pronom() As String = {"que j' " & Chr(9) & Chr(9), "que tu " & Chr(9) & Chr(9), "qu'il, elle, on ", "que nous " & Chr(9), "que vous " & Chr(9), "qu'ils, elles " & Chr(9)}
        Dim Conju As String = ""
        Dim chaine As String
        i = 0
        Do
            ' The auxiliary comes before the participle; its trailing space separates the two
            ' words.
            chaine = Pronom(i) & Chr(9) & Terminaison(i) & participe.Text & Chr(13) & Chr(10)
            Conju = Conju & chaine
            i = i + 1
        Loop While i <= 5
        Conjugaison.Text = Conju
        'Les trois bouts de codes suivant permettent de colorier le texte saisie
        Dim LongueurChaine As Int32
        i = 1
        Dim compteur As Int32 = 0
        Do
            ' Each search starts just past the previous match, so a repeated auxiliary such as
            ' "aurais " in two rows highlights the second row the second time.
            i = InStr(i + 1, Conjugaison.Text, Terminaison(compteur))
            LongueurChaine = Terminaison(compteur).Length  ' retourne la longuer de la chaine de caracteres
            ' Converts the 1-based InStr position to the 0-based index Select expects. The
            ' trailing space of the auxiliary is coloured too.
            Conjugaison.Select(i - 1, LongueurChaine)                    ' sélectionne la chaine (le numéro du premier caractère puis la longueur de la chaine)
            Conjugaison.SelectionColor = Color.Blue
            compteur = compteur + 1
        Loop While (compteur <= 5)
    End Sub

    Private Sub PlusParfait_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PlusParfait.Click
        'plus parfait du subjonctif
        Dim i As Int32
        Dim Terminaison() As String = {"eusse ", "eusses ", "eût ", "eussions ", "eussiez ", "eussent "}
        Dim Pronom() As String = {"que j' " & Chr(9) & Chr(9), "que tu " & Chr(9) & Chr(9), "qu'il, elle, on ", "que nous " & Chr(9), "que vous " & Chr(9), "qu'ils, elles " & Chr(9)}
        Dim Conju As String = ""
        Dim chaine As String
        i = 0
        Do
            chaine = Pronom(i) & Chr(9) & Terminaison(i) & participe.Text & Chr(13) & Chr(10)
            Conju = Conju & chaine
            i = i + 1
        Loop While i <= 5
        Conjugaison.Text = Conju
        'Les trois bouts de codes suivant permettent de colorier le texte saisie
        Dim LongueurChaine As Int32
        i = 1
        Dim compteur As Int32 = 0
        Do
            i = InStr(i + 1, Conjugaison.Text, Terminaison(compteur))
            LongueurChaine = Terminaison(compteur).Length  ' retourne la longuer de la chaine de caracteres
            Conjugaison.Select(i - 1, LongueurChaine)                    ' sélectionne la chaine (le numéro du premier caractère puis la longueur de la chaine)
            Conjugaison.SelectionColor = Color.Blue
            compteur = compteur + 1
        Loop While (compteur <= 5)
    End Sub

    Private Sub presentC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles presentC.Click
        Dim i As Int32
        'Présent du conditionnel
        Dim Terminaison() As String = {"ttrais  ", "ttrais  ", "ttrait  ", "ttrions ", "ttriez  ", "ttraient"}
        Dim Pronom() As String = {"je " & Chr(9) & Chr(9), "tu " & Chr(9) & Chr(9), "il, elle, on ", "nous " & Chr(9), "vous " & Chr(9), "ils, elles " & Chr(9), "j' " & Chr(9) & Chr(9)}
        Dim Conju As String = ""
        i = 0
        Do
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And i = 0 Then
                Conju = Conju & Pronom(6) & Chr(9) & radical.Text & Terminaison(i) & Chr(13) & Chr(10)
            Else
                Conju = Conju & Pronom(i) & Chr(9) & radical.Text & Terminaison(i) & Chr(13) & Chr(10)
            End If
            i = i + 1
        Loop While i <= 5
        Conjugaison.Text = Conju
        'Les trois bouts de codes suivant permettent de colorier le texte saisie
        i = 1
        While i <> 0
            i = InStr(i + 1, Conjugaison.Text, Chr(10))
            If i = 0 Then Exit While
            Conjugaison.Select(i - 9, 8)                    ' sélectionne la chaine (le numéro du premier caractère puis la longueur de la chaine)
            Conjugaison.SelectionColor = Color.Red
        End While
    End Sub

    Private Sub PasseC1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseC1.Click
        'Passé1 du conditionnel
        Dim i As Int32
        Dim Terminaison() As String = {"aurais ", "aurais ", "aurait ", "aurions ", "auriez ", "auraient "}
        Dim Pronom() As String = {"j' " & Chr(9) & Chr(9), "tu " & Chr(9) & Chr(9), "il, elle, on ", "nous " & Chr(9), "vous " & Chr(9), "ils, elles " & Chr(9)}
        Dim Conju As String = ""
        Dim chaine As String
        i = 0
        Do
            chaine = Pronom(i) & Chr(9) & Terminaison(i) & participe.Text & Chr(13) & Chr(10)
            Conju = Conju & chaine
            i = i + 1
        Loop While i <= 5
        Conjugaison.Text = Conju
        'Les trois bouts de codes suivant permettent de colorier le texte saisie
        Dim LongueurChaine As Int32
        i = 1
        Dim compteur As Int32 = 0
        Do
            i = InStr(i + 1, Conjugaison.Text, Terminaison(compteur))
            LongueurChaine = Terminaison(compteur).Length  ' retourne la longuer de la chaine de caracteres
            Conjugaison.Select(i - 1, LongueurChaine)                    ' sélectionne la chaine (le numéro du premier caractère puis la longueur de la chaine)
            Conjugaison.SelectionColor = Color.Blue
            compteur = compteur + 1
        Loop While (compteur <= 5)
    End Sub

    Private Sub PasseC2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseC2.Click
        'passé2 du conditionnel
        Dim i As Int32
        Dim Terminaison() As String = {"eusse ", "eusses ", "eût ", "eussions ", "eussiez ", "eussent "}
        Dim Pronom() As String = {"j' " & Chr(9) & Chr(9), "tu " & Chr(9) & Chr(9), "il, elle, on ", "nous " & Chr(9), "vous " & Chr(9), "ils, elles " & Chr(9)}
        Dim Conju As String = ""
        Dim chaine As String
        i = 0
        Do
            chaine = Pronom(i) & Chr(9) & Terminaison(i) & participe.Text & Chr(13) & Chr(10)
            Conju = Conju & chaine
            i = i + 1
        Loop While i <= 5
        Conjugaison.Text = Conju
        'Les trois bouts de codes suivant permettent de colorier le texte saisie
        Dim LongueurChaine As Int32
        i = 1
        Dim compteur As Int32 = 0
        Do
            i = InStr(i + 1, Conjugaison.Text, Terminaison(compteur))
            LongueurChaine = Terminaison(compteur).Length  ' retourne la longuer de la chaine de caracteres
            Conjugaison.Select(i - 1, LongueurChaine)                    ' sélectionne la chaine (le numéro du premier caractère puis la longueur de la chaine)
            Conjugaison.SelectionColor = Color.Blue
            compteur = compteur + 1
        Loop While (compteur <= 5)
    End Sub

    Private Sub Verbes_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Verbes.SelectedIndexChanged
        infinitif.Text = Verbes.SelectedItem.ToString
        ModuleTroisiemeGroupe.Aconjuguer = infinitif.Text
        ' Removes the final four letters, "ttre", so battre gives ba and débattre gives déba. An
        ' infinitive shorter than four characters makes Substring throw.
        radical.Text = infinitif.Text.Substring(0, Len(infinitif.Text) - 4)
        ' Rebuilds the past participle from the stem, for example ba + ttu = battu.
        participe.Text = radical.Text & "ttu"
        ' Only the first character is kept; the conjugation buttons test it to pick the elided
        ' pronoun "j'".
        premiereL = infinitif.Text.Substring(0, 1)
    End Sub

    ''' <summary>
    ''' Runs each time the form gains focus and reloads the verb from the shared module value, which
    ''' the combo box handler also writes. The value must be at least four characters long.
    ''' </summary>
    Private Sub TroisiemeBattreS_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        infinitif.Text = ModuleTroisiemeGroupe.Aconjuguer
        radical.Text = infinitif.Text.Substring(0, Len(infinitif.Text) - 4)
        participe.Text = radical.Text & "ttu"
        premiereL = infinitif.Text.Substring(0, 1)
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Closes the TroisiemeBattre default form along with this one.
        My.Forms.TroisiemeBattre.Close()
        Me.Close()
    End Sub
End Class
