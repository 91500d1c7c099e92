''' <summary>
''' Builds conjugation tables for a verb whose radical is its infinitive minus the last three
''' letters, writes each table into the Conjugaison rich text box, and colors endings red or
''' auxiliaries blue. The Verbes handler and the Activated handler both set infinitif, radical,
''' participe and the first-letter field premiereL from a chosen or stored verb. Every tense button
''' reads those fields, so one of the two handlers must run before any button gives a meaningful
''' table. Simple tenses join a pronoun, the radical and a fixed-width ending on each line, while
''' compound tenses join a pronoun, a form of avoir and the participle. The pronoun array pads with
''' tabs to align columns and keeps the elided j' at index 6.
''' </summary>
Public Class TroisiemeVoir
    '############ VARIABLES GENERALES ############
    Dim premiereL As String

    '############ pronoms personnels
    Dim pronom() As String = {"je " & vbTab & vbTab, "tu " & vbTab & vbTab, "il, elle, on ", "nous" & " " & vbTab, "vous " & vbTab, "ils, elles " & vbTab, "j' " & vbTab & vbTab}


    '############ ONCLICK DES 9 BOUTONS ############
    '############ONCLICK BOUTON PRESENT############"

    Private Sub present_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles present.Click
        Dim compteur As Integer
        Dim Rchaine As String
        ' Every ending is padded to five characters so the coloring loop can select a fixed width
        ' before each line break; for voir, radical "v" plus "ois" gives vois.
        Dim finPres() As String = {"ois" & "  ", "ois" & "  ", "oit" & "  ", "oyons", "oyez ", "oient"}

        Rchaine = ""
        compteur = 0
        Do
            ' The comparisons are case-sensitive and only apply to the first person (compteur =
            ' 0), so a verb starting with a lowercase vowel or é gets j' instead of je, while an
            ' uppercase initial does not.
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And compteur = 0 Then
                Rchaine = Rchaine & pronom(6) & vbTab & radical.Text & finPres(compteur) & vbNewLine
            Else
                Rchaine = Rchaine & pronom(compteur) & vbTab & radical.Text & finPres(compteur) & vbNewLine
            End If
            compteur = compteur + 1
        Loop Until compteur > 5
        ' Assigning Text replaces the whole box before the coloring pass runs over the new
        ' content.
        Conjugaison.Text = Rchaine
        ' Coloration de la terminaison
        Dim x As Integer = 1
        ' x starts at 1 so the first search begins at position 2; the loop ends when InStr finds
        ' no further line feed and returns 0.
        Do While x
            x = InStr(x + 1, Conjugaison.Text, ControlChars.Lf)
            If x = 0 Then Exit Do
            ' x is the 1-based position of the line feed, so a 0-based start of x - 6 with length
            ' 5 covers the five characters just before it, which is where the padded ending sits.
            Conjugaison.Select(x - 6, 5)
            Conjugaison.SelectionColor = Color.Red
        Loop
    End Sub
    '############ONCLICK BOUTON IMPARFAIT############"
    Private Sub imparfait_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imparfait.Click
        Dim compteur As Integer
        Dim Rchaine As String
        ' Imparfait endings are padded to seven characters, the length of oyaient, to match the x
        ' - 8, 7 selection below.
        Dim finImpar() As String = {"oyais  ", "oyais  ", "oyait  ", "oyions ", "oyiez  ", "oyaient"}

        Rchaine = ""
        compteur = 0
        Do
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And compteur = 0 Then
                Rchaine = Rchaine & pronom(6) & vbTab & radical.Text & finImpar(compteur) & vbNewLine
            Else
                Rchaine = Rchaine & pronom(compteur) & vbTab & radical.Text & finImpar(compteur) & vbNewLine
            End If
            compteur = compteur + 1
        Loop Until compteur > 5
        Conjugaison.Text = Rchaine
        ' Coloration de la terminaison
        Dim x As Integer = 1
        Do While x
            x = InStr(x + 1, Conjugaison.Text, ControlChars.Lf)
            If x = 0 Then Exit Do
            Conjugaison.Select(x - 8, 7)
            Conjugaison.SelectionColor = Color.Red
        Loop
    End Sub

    '############ONCLICK BOUTON FUTUR############
    Private Sub futur_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles futur.Click
        Dim compteur As Integer
        Dim Rchaine As String
        ' Six-character endings; with radical "v" this list gives verrai, verras and so on.
        Dim finFutur() As String = {"errai ", "erras ", "erra  ", "errons", "errez ", "erront"}
        ' Used only for prévoir, whose radical "prév" joined with these gives prévoirai rather
        ' than a verr- form.
        Dim finFutur2() As String = {"oirai ", "oiras ", "oira  ", "oirons", "oirez ", "oiront"}

        Rchaine = ""
        compteur = 0

        Do
            ' This test comes first, so prévoir never reaches the elision branch; its initial p
            ' would not trigger elision anyway.
            If infinitif.Text = "prévoir" Then
                Rchaine = Rchaine & pronom(compteur) & vbTab & radical.Text & finFutur2(compteur) & vbNewLine

            ElseIf (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And compteur = 0 Then
                Rchaine = Rchaine & pronom(6) & vbTab & radical.Text & finFutur(compteur) & vbNewLine
            Else
                Rchaine = Rchaine & pronom(compteur) & vbTab & radical.Text & finFutur(compteur) & vbNewLine
            End If
            compteur = compteur + 1
        Loop Until compteur > 5
        Conjugaison.Text = Rchaine
        ' Coloration de la terminaison
        Dim x As Integer = 1
        Do While x
            x = InStr(x + 1, Conjugaison.Text, ControlChars.Lf)
            If x = 0 Then Exit Do
            ' Same arithmetic as the present tense, with a width of six to match the six-character
            ' endings.
            Conjugaison.Select(x - 7, 6)
            Conjugaison.SelectionColor = Color.Red
        Loop
    End Sub

    '############ONCLICK BOUTON IMPERATIF############
    Private Sub imperatif_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imperatif.Click
        Dim compteur As Integer
        Dim Rchaine As String
        ' The imperative has only three persons, hence the loop bound of 2 and the absence of
        ' pronouns.
        Dim finImpe() As String = {"ois  ", "oyons", "oyez "}
        Rchaine = ""
        compteur = 0
        Do
            Rchaine = Rchaine & radical.Text & finImpe(compteur) & vbNewLine
            compteur = compteur + 1
        Loop Until compteur > 2
        Conjugaison.Text = Rchaine
        ' Coloration de la terminaison
        Dim x As Integer = 1
        Do While x
            x = InStr(x + 1, Conjugaison.Text, ControlChars.Lf)
            If x = 0 Then Exit Do
            Conjugaison.Select(x - 6, 5)
            Conjugaison.SelectionColor = Color.Red
        Loop
    End Sub

    '############################ Onclick Passé simple
    Private Sub PasseSimple_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseSimple.Click
        Dim compteur As Integer
        Dim Rchaine, RadPs As String

        ' Five-character endings; for voir this yields vis, vit and vîmes.
        Dim finPs() As String = {"is   ", "is   ", "it   ", "îmes ", "îtes ", "irent"}

        RadPs = radical.Text.Substring(0, Len(radical.Text) - 1)
        Rchaine = ""
        compteur = 0
        Do
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And compteur = 0 Then
                Rchaine = Rchaine & pronom(6) & vbTab & radical.Text & finPs(compteur) & vbNewLine
            Else

                Rchaine = Rchaine & pronom(compteur) & vbTab & radical.Text & finPs(compteur) & vbNewLine
            End If
            compteur = compteur + 1
        Loop Until compteur > 5
        Conjugaison.Text = Rchaine
        Dim x As Integer = 1
        Do While x
            x = InStr(x + 1, Conjugaison.Text, ControlChars.Lf)
            If x = 0 Then Exit Do
            Conjugaison.Select(x - 6, 5)
            Conjugaison.SelectionColor = Color.Red
        Loop
    End Sub

    '############################Onclick Passe composé############################
    Private Sub PasseCompose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseCompose.Click
        Dim compteur, posIni, lgchaine, compteur2 As Integer
        Dim Rchaine As String

        ' Each auxiliary carries a trailing space so it is separated from the participle, and the
        ' search below only matches it where a space follows.
        Dim verbeAvoirPC() As String = {"ai ", "as ", "a ", "avons ", "avez ", "ont "}
        ' The first entry is always j' because every auxiliary form in this array starts with a
        ' vowel, so no first-letter test is needed.
        Dim pronomauxPC() As String = {"j' " & vbTab & vbTab, "tu " & vbTab & vbTab, "il, elle, on ", "nous" & " " & vbTab, "vous " & vbTab, "ils, elles " & vbTab}
        Rchaine = ""

        compteur = 0
        Do
            ' For voir each line reads pronoun, tab, auxiliary, then vu.
            Rchaine = Rchaine & pronomauxPC(compteur) & vbTab & verbeAvoirPC(compteur) & participe.Text & vbNewLine
            compteur = compteur + 1
        Loop Until compteur > 5
        Conjugaison.Text = Rchaine

        posIni = 1

        compteur2 = 0
        Do
            ' Each search starts one position past the previous match, so the forms are found in
            ' line order; the initial value of 1 makes the first search begin at position 2.
            posIni = InStr(posIni + 1, Conjugaison.Text, verbeAvoirPC(compteur2), CompareMethod.Binary)
            lgchaine = verbeAvoirPC(compteur2).Length
            ' InStr returns a 1-based position while Select takes a 0-based index, hence posIni -
            ' 1.
            Conjugaison.Select(posIni - 1, lgchaine)
            Conjugaison.SelectionColor = Color.Blue
            compteur2 = compteur2 + 1
        Loop Until compteur2 > 5
    End Sub

    '############################Onclick PlusQue Parfait############################
    Private Sub PlusParfait_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PlusParfait.Click
        Dim compteur, posIni, lgchaine, compteur2 As Integer
        Dim Rchaine As String

        Dim verbeAvoirPQP() As String = {"avais ", "avais ", "avait ", "avions ", "aviez ", "avaient "}
        Dim pronomauxPQP() As String = {"j' " & vbTab & vbTab, "tu " & vbTab & vbTab, "il, elle, on ", "nous" & " " & vbTab, "vous " & vbTab, "ils, elles " & vbTab}
        Rchaine = ""

        compteur = 0
        Do
            Rchaine = Rchaine & pronomauxPQP(compteur) & vbTab & verbeAvoirPQP(compteur) & participe.Text & vbNewLine
            compteur = compteur + 1
        Loop Until compteur > 5
        Conjugaison.Text = Rchaine

        posIni = 1
        compteur2 = 0
        Do
            ' Starting after the previous match matters here because avais appears on both the
            ' first and second lines, so the second search finds the second line's copy instead of
            ' recoloring the first.
            posIni = InStr(posIni + 1, Conjugaison.Text, verbeAvoirPQP(compteur2), CompareMethod.Binary)
            lgchaine = verbeAvoirPQP(compteur2).Length
            Conjugaison.Select(posIni - 1, lgchaine)
            Conjugaison.SelectionColor = Color.Blue
            compteur2 = compteur2 + 1
        Loop Until compteur2 > 5
    End Sub

    '############################Onclick Passé antérieur############################
    Private Sub PasseAnterieur_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseAnterieur.Click
        Dim compteur, posIni, lgchaine, compteur2 As Integer
        Dim Rchaine As String

        Dim verbeAvoirPA() As String = {"eus ", "eus ", "eut ", "eûmes ", "eûtes ", "eurent "}
        Dim pronomauxPA() As String = {"j' " & vbTab & vbTab, "tu " & vbTab & vbTab, "il, elle, on ", "nous" & " " & vbTab, "vous " & vbTab, "ils, elles " & vbTab}
        Rchaine = ""

        compteur = 0
        Do
            Rchaine = Rchaine & pronomauxPA(compteur) & vbTab & verbeAvoirPA(compteur) & participe.Text & vbNewLine
            compteur = compteur + 1
        Loop Until compteur > 5
        Conjugaison.Text = Rchaine

        posIni = 1

        compteur2 = 0
        Do
            ' As with avais, eus appears twice, and the moving start position makes the second
            ' search land on the tu line.
            posIni = InStr(posIni + 1, Conjugaison.Text, verbeAvoirPA(compteur2), CompareMethod.Binary)
            lgchaine = verbeAvoirPA(compteur2).Length
            Conjugaison.Select(posIni - 1, lgchaine)
            Conjugaison.SelectionColor = Color.Blue
            compteur2 = compteur2 + 1
        Loop Until compteur2 > 5
    End Sub

    '############################Onclick Futur Antérieur############################
    Private Sub FuturAnterieur_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FuturAnterieur.Click
        Dim compteur, posIni, lgchaine, compteur2 As Integer
        Dim Rchaine As String

        Dim verbeAvoirFP() As String = {"aurai ", "auras ", "aura ", "aurons ", "aurez ", "auront "}
        Dim pronomauxFP() As String = {"j' " & vbTab & vbTab, "tu " & vbTab & vbTab, "il, elle, on ", "nous" & " " & vbTab, "vous " & vbTab, "ils, elles " & vbTab}
        Rchaine = ""

        compteur = 0
        Do
            Rchaine = Rchaine & pronomauxFP(compteur) & vbTab & verbeAvoirFP(compteur) & participe.Text & vbNewLine
            compteur = compteur + 1
        Loop Until compteur > 5
        Conjugaison.Text = Rchaine

        posIni = 1

        compteur2 = 0
        Do
            ' Same search-and-color pass as the other compound tenses, using the future forms of
            ' avoir.
            posIni = InStr(posIni + 1, Conjugaison.Text, verbeAvoirFP(compteur2), CompareMethod.Binary)
            lgchaine = verbeAvoirFP(compteur2).Length
            Conjugaison.Select(posIni - 1, lgchaine)
            Conjugaison.SelectionColor = Color.Blue
            compteur2 = compteur2 + 1
        Loop Until compteur2 > 5
    End Sub

    '########################################Les ComboBox Verbes
    '########################################'############ MODIFICATION DU VERBE############"
    Private Sub Verbes_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Verbes.SelectedIndexChanged
        ' The selected item becomes the infinitive, and every derived field below is recomputed
        ' from it.
        infinitif.Text = Verbes.SelectedItem.ToString
        ' Storing the verb in Aconjuguer lets the Activated handler restore it when the window is
        ' activated again.
        Aconjuguer = infinitif.Text
        ' The infinitive needs at least three characters or Substring throws; voir gives radical
        ' "v".
        radical.Text = infinitif.Text.Substring(0, Len(infinitif.Text) - 3)
        ' The participle is the radical plus u, so voir gives vu and prévoir gives prévu.
        participe.Text = radical.Text + "u"
        ' The first character is what the simple-tense handlers test for elision; an empty
        ' infinitive would make Substring throw here.
        premiereL = infinitif.Text.Substring(0, 1)
    End Sub
    '############ Quand la fenêtre est activée, on recharge le verbe à conjuguer
    Private Sub TroisiemeVoir_Activated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' Rebuilds every derived field from Aconjuguer each time the window is activated, so the
        ' tense buttons use whatever verb was last stored there.
        infinitif.Text = Aconjuguer
        radical.Text = infinitif.Text.Substring(0, Len(infinitif.Text) - 3)
        participe.Text = radical.Text + "u"
        premiereL = infinitif.Text.Substring(0, 1)
    End Sub

    Private Sub BtnSubjonctif_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSubjonctif.Click
        ' Opens the subjunctive window TroisiemeVoirS without closing this one.
        TroisiemeVoirS.Show()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Fermeture du verbe VOIR et de sa fenêtre de subjonctif
        TroisiemeVoirS.Close()
        ' The subjunctive window is closed first, so closing this form also closes that window.
        Me.Close()
    End Sub

End Class
