''' <summary>
''' Shows subjunctive and conditional tables for a verb conjugated like conclure, with the changing
''' part of each form colored. The verb comes either from the Verbes list or from Aconjuguer when
''' the form is activated. Both paths derive the same three values: the radical (the infinitive
''' minus its last three letters), the participle (the radical plus "u") and the first letter, kept
''' in premiereL. Simple-tense handlers add fixed-width endings to the radical and color them red by
''' counting back from each line break. Compound-tense handlers put an auxiliary form before the
''' participle and color that auxiliary blue by searching for it in the text.
''' </summary>
Public Class TroisiemeConclureS
    ''' <summary>
    ''' First letter of the infinitive, set by both loading handlers. Until one of them runs it is
    ''' Nothing, which equals none of the vowels, so no elision happens.
    ''' </summary>
    Dim premiereL As String


    Private Sub present_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles present.Click
        Dim affichage, personne(5) As String
        ' Each ending is padded with spaces to exactly five characters, so the coloring loop can
        ' select a fixed width back from every line break.
        personne(0) = "ue   " : personne(1) = "ues  " : personne(2) = "ue   " : personne(3) = "uions"
        personne(4) = "uiez " : personne(5) = "uent "
        Dim sujet(6) As String
        sujet(0) = "que je " & vbTab & vbTab : sujet(1) = "que tu " & vbTab & vbTab : sujet(2) = "qu'il, elle, on " : sujet(3) = "que nous " & vbTab
        ' sujet(6) is the elided "que j'" form, used only in place of sujet(0).
        sujet(4) = "que vous " & vbTab : sujet(5) = "qu'ils, elles " & vbTab : sujet(6) = "que j' " & vbTab & vbTab
        affichage = ""
        Dim compteurS As Integer
        For compteurS = 0 To 5
            ' The comparison is case-sensitive, so only lowercase a, e, i, o, u or é triggers the
            ' elision, and only on the first-person singular row.
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") _
            And compteurS = 0 Then
                affichage = affichage & sujet(6) & vbTab & radical.Text & personne(compteurS) & vbCrLf
            Else
                affichage = affichage & sujet(compteurS) & vbTab & radical.Text & personne(compteurS) & vbCrLf
            End If

        Next
        Me.Conjugaison.Text = affichage

        Dim positionI As Integer
        positionI = 1
        While positionI <> 0
            ' The search starts at positionI + 1 to skip the line feed just found, so the first
            ' pass starts at 2. InStr returns 0 after the last line feed, which ends the loop.
            positionI = InStr(positionI + 1, Conjugaison.Text, vbLf, CompareMethod.Binary)
            If positionI = 0 Then
                Exit While
            End If
            ' With the radical "concl", row 0 ends in "ue   " before the break. If the line feed
            ' is at 1-based position p, its 0-based index is p - 1, so Select(p - 6, 5) covers
            ' those five characters. This counts one character per line break in the text read
            ' back from Conjugaison.
            Conjugaison.Select(positionI - 5 - 1, 5)
            Conjugaison.SelectionColor = Color.Red
        End While

    End Sub

    Private Sub imparfait_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imparfait.Click
        Dim affichage, personne(5) As String

        ' Endings here are padded to seven characters, the length of "ussions", matching the width
        ' of 7 used in the loop below.
        personne(0) = "usse   " : personne(1) = "usses  " : personne(2) = "ût     " : personne(3) = "ussions"
        personne(4) = "ussiez " : personne(5) = "ussent "
        Dim sujet(6) As String
        sujet(0) = "que je " & vbTab & vbTab : sujet(1) = "que tu " & vbTab & vbTab : sujet(2) = "qu'il, elle, on " : sujet(3) = "que nous " & vbTab
        sujet(4) = "que vous " & vbTab : sujet(5) = "qu'ils, elles " & vbTab : sujet(6) = "que j' " & vbTab & vbTab

        affichage = ""
        Dim compteurS As Integer
        For compteurS = 0 To 5
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") _
            And compteurS = 0 Then
                affichage = affichage & sujet(6) & vbTab & radical.Text & personne(compteurS) & vbCrLf
            Else
                affichage = affichage & sujet(compteurS) & vbTab & radical.Text & personne(compteurS) & vbCrLf
            End If
        Next
        Me.Conjugaison.Text = affichage

        Dim positionI As Integer
        positionI = 1
        While positionI <> 0
            positionI = InStr(positionI + 1, Conjugaison.Text, vbLf, CompareMethod.Binary)
            If positionI = 0 Then
                Exit While
            End If
            ' Same count-back as in present_Click, but with the seven-character width.
            Conjugaison.Select(positionI - 7 - 1, 7)
            Conjugaison.SelectionColor = Color.Red
        End While
    End Sub

    Private Sub Passe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Passe.Click
        Dim participe(5), affichage As String
        Dim longueur, emplacementDep, compteurS As Integer
        ' These are auxiliary forms. The trailing space is part of the text searched for below, so
        ' the exact word is matched and colored.
        participe(0) = "aie " : participe(1) = "aies " : participe(2) = "ait " : participe(3) = "ayons "
        participe(4) = "ayez " : participe(5) = "aient "

        Dim sujet(5) As String
        ' Row 0 is always "que j'" because every auxiliary form in this handler begins with a
        ' vowel.
        sujet(0) = "que j' " & vbTab & vbTab : sujet(1) = "que tu " & vbTab & vbTab : sujet(2) = "qu'il, elle, on " : sujet(3) = "que nous " & vbTab
        sujet(4) = "que vous " & vbTab : sujet(5) = "qu'ils, elles " & vbTab

        affichage = ""
        For compteurS = 0 To 5
            ' Me.participe names the text box holding the participle, because the local array
            ' participe hides the control's name inside this method.
            affichage = affichage & sujet(compteurS) & vbTab & participe(compteurS) & Me.participe.Text & vbCrLf
        Next

        Conjugaison.Text = affichage

        emplacementDep = 1
        For compteurS = 0 To 5
            ' Each search starts just after the previous match, so the auxiliaries are found in
            ' row order. InStr returns a 1-based position, hence the minus one in Select.
            emplacementDep = InStr(emplacementDep + 1, Conjugaison.Text, participe(compteurS), CompareMethod.Binary)
            longueur = participe(compteurS).Length
            Me.Conjugaison.Select(emplacementDep - 1, longueur)
            Me.Conjugaison.SelectionColor = Color.Blue
        Next

    End Sub

    Private Sub PlusParfait_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PlusParfait.Click
        Dim participe(5), affichage As String
        Dim longueur, emplacementDep, compteurS As Integer
        ' These are pluperfect subjunctive auxiliary forms. The search and coloring work exactly
        ' as in Passe_Click.
        participe(0) = "eusse " : participe(1) = "eusses " : participe(2) = "eût " : participe(3) = "eussions "
        participe(4) = "eussiez " : participe(5) = "eussent "

        Dim sujet(5) As String
        sujet(0) = "que j' " & vbTab & vbTab : sujet(1) = "que tu " & vbTab & vbTab : sujet(2) = "qu'il, elle, on " : sujet(3) = "que nous " & vbTab
        sujet(4) = "que vous " & vbTab : sujet(5) = "qu'ils, elles " & vbTab

        affichage = ""
        For compteurS = 0 To 5
            affichage = affichage & sujet(compteurS) & vbTab & participe(compteurS) & Me.participe.Text & vbCrLf
        Next

        Conjugaison.Text = affichage

        emplacementDep = 1
        For compteurS = 0 To 5
            emplacementDep = InStr(emplacementDep + 1, Conjugaison.Text, participe(compteurS), CompareMethod.Binary)
            longueur = participe(compteurS).Length
            Me.Conjugaison.Select(emplacementDep - 1, longueur)
            Me.Conjugaison.SelectionColor = Color.Blue
        Next

    End Sub

    Private Sub presentC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles presentC.Click
        Dim affichage, personne(5) As String
        ' Conditional endings are padded to seven characters, the length of "uraient", because the
        ' coloring loop selects a width of 7.
        personne(0) = "urais  " : personne(1) = "urais  " : personne(2) = "urait  " : personne(3) = "urions "
        personne(4) = "uriez  " : personne(5) = "uraient"
        Dim sujet(6) As String
        ' These subjects drop "que". sujet(6) is "j'", used for row 0 when the verb starts with a
        ' vowel.
        sujet(0) = "je " & vbTab & vbTab : sujet(1) = "tu " & vbTab & vbTab : sujet(2) = "il, elle, on " : sujet(3) = "nous " & vbTab
        sujet(4) = "vous " & vbTab : sujet(5) = "ils, elles " & vbTab : sujet(6) = "j' " & vbTab & vbTab
        affichage = ""
        Dim compteurS As Integer
        For compteurS = 0 To 5
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") _
            And compteurS = 0 Then
                affichage = affichage & sujet(6) & vbTab & radical.Text & personne(compteurS) & vbCrLf
            Else
                affichage = affichage & sujet(compteurS) & vbTab & radical.Text & personne(compteurS) & vbCrLf
            End If
        Next

        Me.Conjugaison.Text = affichage

        Dim positionI As Integer
        positionI = 1
        While positionI <> 0
            positionI = InStr(positionI + 1, Conjugaison.Text, vbLf, CompareMethod.Binary)
            If positionI = 0 Then
                Exit While
            End If
            Conjugaison.Select(positionI - 7 - 1, 7)
            Conjugaison.SelectionColor = Color.Red
        End While
    End Sub

    Private Sub PasseC1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseC1.Click
        Dim participe(5), affichage As String
        Dim longueur, emplacementDep, compteurS As Integer
        ' These are conditional forms of the auxiliary. Row 0 is always "j'" since "aurais" begins
        ' with a vowel.
        participe(0) = "aurais " : participe(1) = "aurais " : participe(2) = "aurait " : participe(3) = "aurions "
        participe(4) = "auriez " : participe(5) = "auraient "

        Dim sujet(5) As String
        sujet(0) = "j' " & vbTab & vbTab : sujet(1) = "tu " & vbTab & vbTab : sujet(2) = "il, elle, on " : sujet(3) = "nous " & vbTab
        sujet(4) = "vous " & vbTab : sujet(5) = "ils, elles " & vbTab

        affichage = ""
        For compteurS = 0 To 5
            affichage = affichage & sujet(compteurS) & vbTab & participe(compteurS) & Me.participe.Text & vbCrLf
        Next

        Conjugaison.Text = affichage

        emplacementDep = 1
        For compteurS = 0 To 5
            emplacementDep = InStr(emplacementDep + 1, Conjugaison.Text, participe(compteurS), CompareMethod.Binary)
            longueur = participe(compteurS).Length
            Me.Conjugaison.Select(emplacementDep - 1, longueur)
            Me.Conjugaison.SelectionColor = Color.Blue
        Next
    End Sub

    Private Sub PasseC2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseC2.Click
        Dim participe(5), affichage As String
        Dim longueur, emplacementDep, compteurS As Integer
        ' The same auxiliary list as PlusParfait_Click, paired with subjects that have no "que".
        participe(0) = "eusse " : participe(1) = "eusses " : participe(2) = "eût " : participe(3) = "eussions "
        participe(4) = "eussiez " : participe(5) = "eussent "

        Dim sujet(5) As String
        sujet(0) = "j' " & vbTab & vbTab : sujet(1) = "tu " & vbTab & vbTab : sujet(2) = "il, elle, on " : sujet(3) = "nous " & vbTab
        sujet(4) = "vous " & vbTab : sujet(5) = "ils, elles " & vbTab

        affichage = ""
        For compteurS = 0 To 5
            affichage = affichage & sujet(compteurS) & vbTab & participe(compteurS) & Me.participe.Text & vbCrLf
        Next

        Conjugaison.Text = affichage

        emplacementDep = 1
        For compteurS = 0 To 5
            emplacementDep = InStr(emplacementDep + 1, Conjugaison.Text, participe(compteurS), CompareMethod.Binary)
            longueur = participe(compteurS).Length
            Me.Conjugaison.Select(emplacementDep - 1, longueur)
            Me.Conjugaison.SelectionColor = Color.Blue
        Next
    End Sub

    Private Sub Verbes_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Verbes.SelectedIndexChanged
        ' The chosen verb is also stored in Aconjuguer, which the Activated handler reads back
        ' each time the form is activated.
        infinitif.Text = Verbes.SelectedItem.ToString
        Aconjuguer = infinitif.Text
        ' Drops the last three letters: "conclure" gives the radical "concl" and then the
        ' participle "conclu". This needs at least three characters, as Substring throws on a
        ' negative length.
        radical.Text = infinitif.Text.Substring(0, Len(infinitif.Text) - 3)
        participe.Text = radical.Text & "u"
        premiereL = infinitif.Text.Substring(0, 1)
    End Sub

    Private Sub TroisiemeConclureS_Activated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        ' Reloads the verb from Aconjuguer on each activation, repeating the same derivation as
        ' the list handler so all four values stay consistent.
        infinitif.Text = Aconjuguer
        radical.Text = infinitif.Text.Substring(0, Len(infinitif.Text) - 3)
        participe.Text = radical.Text & "u"
        premiereL = infinitif.Text.Substring(0, 1)
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Closes the TroisiemeConclure default instance first, then this form.
        My.Forms.TroisiemeConclure.Close()
        Me.Close()
    End Sub
End Class
