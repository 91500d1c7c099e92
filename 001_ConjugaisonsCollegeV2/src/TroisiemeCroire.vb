Public Class TroisiemeCroire
    Dim premiereL As String 'première lettre de l'infinitif
    ''' <summary>
    ''' Indexes 0 to 5 are the six persons and 6 is the elided "j'". The tabs line up the verb
    ''' column, and "il, elle, on " needs none because it is already long.
    ''' </summary>
    Dim pronom() As String = {"je " & vbTab & vbTab, "tu " & vbTab & vbTab, "il, elle, on ", "nous " & vbTab, "vous " & vbTab, "ils, elles " & vbTab, "j' " & vbTab & vbTab} 'pronom
    Private Sub present_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles present.Click
        Dim fin(5) As String 'terminaisons
        Dim texte As String 'texte afficher
        Dim i, j As Integer 'j pour afficher les lettres en rouge et i est l'iterateur de la boucle
        ' Every ending is padded with spaces to five characters so a fixed-width selection covers
        ' it on every line. If an ending's length changes, the widths here and in the Select call
        ' must change too.
        fin(0) = "ois  "
        fin(1) = "ois  "
        fin(2) = "oit  "
        fin(3) = "oyons"
        fin(4) = "oyez "
        fin(5) = "oient"
        texte = ""
        For i = 0 To 5
            ' Only the first row is elided, and only when the infinitive starts with a lowercase
            ' vowel or "é". pronom(6) then replaces "je".
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And i = 0 Then
                texte = texte & pronom(6) & vbTab & radical.Text & fin(i) & vbCrLf
            Else
                texte = texte & pronom(i) & vbTab & radical.Text & fin(i) & vbCrLf
            End If
        Next
        Conjugaison.Text = texte
        j = 1
        'passage en rouge des lettres des terminaisons, ici on isole les 5 dernières lettres de chaque ligne
        Do
            ' Searching from j + 1 moves past the break just found. InStr returns 0 after the last
            ' line, which ends the loop.
            j = InStr(j + 1, Conjugaison.Text, vbLf)
            If j = 0 Then
                Exit Do
            End If
            ' The offsets count one character per line break, because the RichTextBox keeps a line
            ' break as a single LF in Text even though vbCrLf was written. With the LF at 1-based
            ' position j, the five characters before it start at 0-based j-6.
            Conjugaison.Select(j - 6, 5)
            Conjugaison.SelectionColor = Color.Red
        Loop
    End Sub

    Private Sub imparfait_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imparfait.Click
        Dim fin(5) As String 'terminaisons
        Dim texte As String 'texte afficher
        Dim i, j As Integer 'j pour afficher les lettres en rouge et i est l'iterateur de la boucle
        ' These endings are padded to seven characters to match the Select(j - 8, 7) below.
        fin(0) = "oyais  "
        fin(1) = "oyais  "
        fin(2) = "oyait  "
        fin(3) = "oyions "
        fin(4) = "oyiez  "
        fin(5) = "oyaient"
        texte = ""
        For i = 0 To 5
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And i = 0 Then
                texte = texte & pronom(6) & vbTab & radical.Text & fin(i) & vbCrLf
            Else
                texte = texte & pronom(i) & vbTab & radical.Text & fin(i) & vbCrLf
            End If
        Next
        Conjugaison.Text = texte
        j = 1
        'passage en rouge des lettres des terminaisons, ici on isole les 7 dernières lettres de chaque ligne
        Do
            j = InStr(j + 1, Conjugaison.Text, vbLf)
            If j = 0 Then
                Exit Do
            End If
            Conjugaison.Select(j - 8, 7)
            Conjugaison.SelectionColor = Color.Red
        Loop
    End Sub

    Private Sub futur_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles futur.Click
        Dim fin(5) As String 'terminaisons
        Dim texte As String 'texte afficher
        Dim i, j As Integer 'j pour afficher les lettres en rouge et i est l'iterateur de la boucle
        ' These endings are padded to six characters to match the Select(j - 7, 6) below.
        fin(0) = "oirai "
        fin(1) = "oiras "
        fin(2) = "oira  "
        fin(3) = "oirons"
        fin(4) = "oirez "
        fin(5) = "oiront"
        texte = ""
        'Realisation du mode futur de l'indicatif
        For i = 0 To 5
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And i = 0 Then
                texte = texte & pronom(6) & vbTab & radical.Text & fin(i) & vbCrLf
            Else
                texte = texte & pronom(i) & vbTab & radical.Text & fin(i) & vbCrLf
            End If
        Next
        Conjugaison.Text = texte
        j = 1
        'changement de couleur rouge pour les dernieres lettre des terminaisons
        Do
            j = InStr(j + 1, Conjugaison.Text, vbLf)
            If j = 0 Then
                Exit Do
            End If
            Conjugaison.Select(j - 7, 6)
            Conjugaison.SelectionColor = Color.Red
        Loop
    End Sub

    Private Sub imperatif_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imperatif.Click
        Dim fin(2) As String 'terminaisons
        Dim texte As String 'texte afficher
        Dim i, j As Integer 'j pour afficher les lettres en rouge et i est l'iterateur de la boucle
        fin(0) = "ois  "
        fin(1) = "oyons"
        fin(2) = "oyez "
        texte = ""
        For i = 0 To 2
            ' The imperative has no pronoun column, so each line is only the stem and its ending.
            texte = texte & radical.Text & fin(i) & vbCrLf
        Next
        Conjugaison.Text = texte
        j = 1
        'passage en rouge des lettres des terminaisons, ici on isole les 5 dernières lettres de chaque ligne
        Do
            j = InStr(j + 1, Conjugaison.Text, vbLf)
            If j = 0 Then
                Exit Do
            End If
            Conjugaison.Select(j - 6, 5)
            Conjugaison.SelectionColor = Color.Red
        Loop

    End Sub

    Private Sub PasseSimple_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseSimple.Click
        Dim fin(5) As String 'terminaisons
        Dim radPS As String 'radical du passé simple
        Dim texte As String 'texte afficher
        Dim i, j As Integer 'j pour afficher les lettres en rouge et i est l'iterateur de la boucle
        fin(0) = "us   "
        fin(1) = "us   "
        fin(2) = "ut   "
        fin(3) = "umes "
        fin(4) = "utes "
        fin(5) = "urent"
        radPS = radical.Text.Substring(0, Len(radical.Text) - 1)
        texte = ""
        For i = 0 To 5
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And i = 0 Then
                texte = texte & pronom(6) & vbTab & radical.Text & fin(i) & vbCrLf
            Else
                texte = texte & pronom(i) & vbTab & radical.Text & fin(i) & vbCrLf
            End If
        Next
        Conjugaison.Text = texte
        j = 1
        'passage en rouge des lettres des terminaisons, ici on isole les 5 dernières lettres de chaque ligne
        Do
            j = InStr(j + 1, Conjugaison.Text, vbLf)
            If j = 0 Then
                Exit Do
            End If
            Conjugaison.Select(j - 6, 5)
            Conjugaison.SelectionColor = Color.Red
        Loop
    End Sub

    Private Sub PasseCompose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseCompose.Click
        Dim auxi(5), vj(5) As String 'auxiliaires conjugués et pronoms
        Dim texte As String 'texte
        Dim ioj As Integer ' ioj est le parcours de Conjugaison.text
        Dim i, it As Integer
        auxi(0) = "ai "
        auxi(1) = "as "
        auxi(2) = "a "
        auxi(3) = "avons "
        auxi(4) = "avez "
        auxi(5) = "ont "
        ' Every auxiliary of avoir starts with a vowel, so the first person is always "j'" here,
        ' whatever the verb.
        vj(0) = "j' " & vbTab & vbTab
        vj(1) = "tu " & vbTab & vbTab
        vj(2) = "il, elle, on "
        vj(3) = "nous " & vbTab
        vj(4) = "vous " & vbTab
        vj(5) = "ils, elles " & vbTab

        texte = ""
        For it = 0 To 5
            texte = texte & vj(it) & vbTab & auxi(it) & participe.Text & vbCrLf
        Next
        Conjugaison.Text = texte
        'passage en bleu des auxiliaires

        ioj = 1
        For i = 0 To 5
            ' Each search starts just after the previous match, so identical auxiliaries on
            ' consecutive rows, such as "avais " or "eus ", are found on their own line and not
            ' the first one again. The trailing space keeps "a " from matching inside "as " or
            ' "avons ".
            ioj = InStr(ioj + 1, Conjugaison.Text, auxi(i))
            it = auxi(i).Length 'prendre la longeur de l'auxiliaire
            ' InStr is 1-based and Select is 0-based, hence the -1.
            Conjugaison.Select(ioj - 1, it)
            Conjugaison.SelectionColor = Color.Blue
        Next
    End Sub

    Private Sub PlusParfait_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PlusParfait.Click
        Dim auxi(5), vj(5) As String 'auxiliaires conjugués et pronoms
        Dim texte As String 'texte
        Dim ioj As Integer ' ioj est le parcours de Conjugaison.text
        Dim i, it As Integer
        auxi(0) = "avais "
        auxi(1) = "avais "
        auxi(2) = "avait "
        auxi(3) = "avions "
        auxi(4) = "aviez "
        auxi(5) = "avaient "
        vj(0) = "j' " & vbTab & vbTab
        vj(1) = "tu " & vbTab & vbTab
        vj(2) = "il, elle, on "
        vj(3) = "nous " & vbTab
        vj(4) = "vous " & vbTab
        vj(5) = "ils, elles " & vbTab

        texte = ""
        For it = 0 To 5
            texte = texte & vj(it) & vbTab & auxi(it) & participe.Text & vbCrLf
        Next
        Conjugaison.Text = texte
        'passage en bleu des auxiliaires

        ioj = 1
        For i = 0 To 5
            ioj = InStr(ioj + 1, Conjugaison.Text, auxi(i))
            it = auxi(i).Length 'prendre la longeur de l'auxiliaire
            Conjugaison.Select(ioj - 1, it)
            Conjugaison.SelectionColor = Color.Blue
        Next
    End Sub

    Private Sub PasseAnterieur_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseAnterieur.Click
        Dim auxi(5), vj(5) As String 'auxiliaires conjugués et pronoms
        Dim texte As String 'texte
        Dim ioj As Integer ' ioj est le parcours de Conjugaison.text
        Dim i, it As Integer
        auxi(0) = "eus "
        auxi(1) = "eus "
        auxi(2) = "eut "
        auxi(3) = "eûmes "
        auxi(4) = "eûtes "
        auxi(5) = "eurent "
        vj(0) = "j' " & vbTab & vbTab
        vj(1) = "tu " & vbTab & vbTab
        vj(2) = "il, elle, on "
        vj(3) = "nous " & vbTab
        vj(4) = "vous " & vbTab
        vj(5) = "ils, elles " & vbTab

        texte = ""
        For it = 0 To 5
            texte = texte & vj(it) & vbTab & auxi(it) & participe.Text & vbCrLf
        Next
        Conjugaison.Text = texte
        'passage en bleu des auxiliaires

        ioj = 1
        For i = 0 To 5
            ioj = InStr(ioj + 1, Conjugaison.Text, auxi(i))
            it = auxi(i).Length 'prendre la longeur de l'auxiliaire
            Conjugaison.Select(ioj - 1, it)
            Conjugaison.SelectionColor = Color.Blue
        Next
    End Sub

    Private Sub FuturAnterieur_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FuturAnterieur.Click
        Dim auxi(5), vj(5) As String 'auxiliaires conjugués et pronoms
        Dim texte As String 'texte
        Dim ioj As Integer ' ioj est le parcours de Conjugaison.text
        Dim i, it As Integer
        auxi(0) = "aurai "
        auxi(1) = "auras "
        auxi(2) = "aura "
        auxi(3) = "aurons "
        auxi(4) = "aurez "
        auxi(5) = "auront "
        vj(0) = "j' " & vbTab & vbTab
        vj(1) = "tu " & vbTab & vbTab
        vj(2) = "il, elle, on "
        vj(3) = "nous " & vbTab
        vj(4) = "vous " & vbTab
        vj(5) = "ils, elles " & vbTab

        texte = ""
        For it = 0 To 5
            texte = texte & vj(it) & vbTab & auxi(it) & participe.Text & vbCrLf
        Next
        Conjugaison.Text = texte
        'passage en bleu des auxiliaires

        ioj = 1
        For i = 0 To 5
            ioj = InStr(ioj + 1, Conjugaison.Text, auxi(i))
            it = auxi(i).Length 'prendre la longeur de l'auxiliaire
            Conjugaison.Select(ioj - 1, it)
            Conjugaison.SelectionColor = Color.Blue
        Next
    End Sub


    Private Sub TroisiemeCroire_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' This runs on every activation, so the stem, participle and first letter are rebuilt each
        ' time the window regains focus.
        infinitif.Text = Aconjuguer
        ' Drops the last four letters of the infinitive to get the stem, e.g. "croire" gives "cr"
        ' and the participle "cru". An infinitive shorter than four letters makes Substring throw.
        radical.Text = infinitif.Text.Substring(0, Len(infinitif.Text) - 4)
        participe.Text = radical.Text & "u"
        ' An empty infinitive makes Substring throw. The vowel tests below compare
        ' case-sensitively, so a capital first letter never gives the elided "j'".
        premiereL = infinitif.Text.Substring(0, 1)
    End Sub

    Private Sub BtnSubjonctif_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSubjonctif.Click
        TroisiemeCroireS.Show()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' The subjunctive/conditional window is closed first, so both windows go away together.
        TroisiemeCroireS.Close()
        Me.Close()
    End Sub
End Class
