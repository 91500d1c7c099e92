' Shows the conjugation of the verb in the infinitif box on this form, writing six pronoun lines
' (three for the imperative) into the Conjugaison control and colouring the changing part of each
' line. Verbes_SelectedIndexChanged and the Activated handler fill in the radical, the participle
' and premiereL, and every tense button reads them, so one of these must run before a tense is
' shown. Simple tenses join the radical to a padded ending and colour that ending red. Compound
' tenses join an auxiliary form to the participle and colour the auxiliary blue.
Option Explicit On
Imports System.Math
Public Class PremierGroupeEler

    ''' <summary>
    ''' First character of the infinitive. The simple-tense buttons check it to choose the elided
    ''' first-person pronoun.
    ''' </summary>
    Dim premiereL As String
    ''' <summary>
    ''' Indexes 0 to 5 follow the six persons, and index 6 is the elided "j'" form used for row 0
    ''' when premiereL is a, e, i, o, u or é. The tabs pad each pronoun so that the conjugated forms
    ''' line up in one column.
    ''' </summary>
    Dim pronom() As String = {"je " & vbTab & vbTab, _
                                                "tu " & vbTab & vbTab, _
                                                "il, elle, on ", _
                                                "nous " & vbTab, _
                                                "vous " & vbTab, _
                                                "ils, elles " & vbTab, _
                                                "j' " & vbTab & vbTab}
 
    Private Sub present_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles present.Click
        Dim texte As String
        Dim nombre As Integer
        ' Each ending is padded with spaces to four characters, so the colouring loop below can
        ' select a fixed length back from each line break.
        Dim terminaison() As String = {"le  ", "les ", "le  ", "ons ", "ez  ", "lent"}

        texte = ""
        For nombre = 0 To 5
            ' Only row 0 ever swaps pronoun, so the later persons keep their usual pronoun even
            ' when premiereL is a vowel.
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And nombre = 0 Then
                texte = texte & pronom(6) & vbTab & radical.Text & terminaison(nombre) & vbCr & vbLf
            Else
                texte = texte & pronom(nombre) & vbTab & radical.Text & terminaison(nombre) & vbCr & vbLf
            End If

        Next nombre

        Conjugaison.Text = texte
        ' Starting at 1 makes the first search begin at position 2. When InStr finds no further LF
        ' it returns 0 and the sub exits.
        nombre = 1
        Do While nombre <> 0
            nombre = InStr(nombre + 1, Conjugaison.Text, vbLf)
            If nombre = 0 Then Exit Sub
            ' If InStr puts the LF at 1-based position p, its 0-based index is p-1, so the span
            ' from p-5 to p-2 covers the four characters just before it. For the first line this
            ' is the whole padded ending "le  ". The span lines up only if each line break is
            ' stored in Conjugaison.Text as a lone LF, with no CR before it.
            Conjugaison.Select(nombre - 5, 4)
            Conjugaison.SelectionColor = Color.Red
        Loop

    End Sub
  
    Private Sub imparfait_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imparfait.Click
        Dim texte As String
        Dim nombre As Integer
        ' The padding to five characters matches the Select(nombre - 6, 5) used below.
        Dim terminaison() As String = {"ais  ", "ais  ", "ait  ", "ions ", "iez  ", "aient"}

        texte = ""
        For nombre = 0 To 5
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And nombre = 0 Then
                texte = texte & pronom(6) & vbTab & radical.Text & terminaison(nombre) & vbCr & vbLf
            Else
                texte = texte & pronom(nombre) & vbTab & radical.Text & terminaison(nombre) & vbCr & vbLf
            End If

        Next nombre

        Conjugaison.Text = texte
        nombre = 1
        Do While nombre <> 0
            nombre = InStr(nombre + 1, Conjugaison.Text, vbLf)
            If nombre = 0 Then Exit Sub
            Conjugaison.Select(nombre - 6, 5)
            Conjugaison.SelectionColor = Color.Red
        Loop

    End Sub

    Private Sub futur_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles futur.Click
        Dim texte As String
        Dim nombre As Integer
        ' The endings are padded to six characters and include the "le" that follows the radical,
        ' so the red span covers, for example, "lerons".
        Dim terminaison() As String = {"lerai ", "leras ", "lera  ", "lerons", "lerez ", "leront"}
        texte = ""
        For nombre = 0 To 5
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And nombre = 0 Then
                texte = texte & pronom(6) & vbTab & radical.Text & terminaison(nombre) & vbCr & vbLf
            Else
                texte = texte & pronom(nombre) & vbTab & radical.Text & terminaison(nombre) & vbCr & vbLf
            End If

        Next nombre
        Conjugaison.Text = texte
        nombre = 1
        Do While nombre <> 0
            nombre = InStr(nombre + 1, Conjugaison.Text, vbLf)
            If nombre = 0 Then Exit Sub
            Conjugaison.Select(nombre - 7, 6)
            Conjugaison.SelectionColor = Color.Red
        Loop
    End Sub

    Private Sub imperatif_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imperatif.Click

        ' Only three persons are produced and no pronoun is written, so each line holds just the
        ' radical and a three-character ending.
        Dim terminaison() As String = {"le ", "ons", "ez "}
        Dim texte As String
        Dim nombre As Integer

        texte = ""
        For nombre = 0 To 2
            texte = texte & radical.Text & terminaison(nombre) & Chr(13) & Chr(10)
        Next nombre
        Conjugaison.Text = texte
        nombre = 1
        Do While nombre <> 0
            nombre = InStr(nombre + 1, Conjugaison.Text, vbLf)
            If nombre = 0 Then Exit Sub
            Conjugaison.Select(nombre - 4, 3)
            Conjugaison.SelectionColor = Color.Red
        Loop
    End Sub

    Private Sub PasseSimple_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseSimple.Click
        ' Padded to five characters to match the Select(nombre - 6, 5) below. The circumflex and
        ' grave letters count as one character each.
        Dim terminaison() As String = {"ai   ", "as   ", "a    ", "âmes ", "âtes ", "èrent"}
        Dim texte As String
        Dim nombre As Integer

        texte = ""
        For nombre = 0 To 5
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And nombre = 0 Then
                texte = texte & pronom(6) & vbTab & radical.Text & terminaison(nombre) & vbCr & vbLf
            Else
                texte = texte & pronom(nombre) & vbTab & radical.Text & terminaison(nombre) & vbCr & vbLf
            End If

        Next nombre
        Conjugaison.Text = texte
        nombre = 1
        Do While nombre <> 0
            nombre = InStr(nombre + 1, Conjugaison.Text, vbLf)
            If nombre = 0 Then Exit Sub
            Conjugaison.Select(nombre - 6, 5)
            Conjugaison.SelectionColor = Color.Red
        Loop

    End Sub

    Private Sub PasseCompose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseCompose.Click
        ' Each entry is an auxiliary form followed by a space, placed before the participle. The
        ' trailing space is part of the text that is searched for and coloured.
        Dim terminaison() As String = {"ai ", "as ", "a ", "avons ", "avez ", "ont "}
        ' This local array hides the field and always begins with "j'", because every auxiliary
        ' form here begins with a vowel. premiereL is therefore not consulted.
        Dim pronom() As String = {"j' " & vbTab & vbTab, "tu " & vbTab & vbTab, "il, elle, on ", "nous " & vbTab, "vous " & vbTab, "ils, elles " & vbTab}
        Dim texte As String
        Dim nombre, debut As Integer
        Dim longueur As Integer
        Dim nbrT As Integer
        texte = ""
        For nombre = 0 To 5
            texte = texte & pronom(nombre) & vbTab & terminaison(nombre) & participe.Text & vbCr & vbLf
        Next nombre
        Conjugaison.Text = texte

        debut = 1
        nbrT = 0
        Do
            ' Each search starts one character after the previous match, so the forms are found in
            ' row order. Without this, a repeated form such as the second "avais " in the
            ' pluperfect would match the first row again.
            debut = InStr(debut + 1, Conjugaison.Text, terminaison(nbrT))
            longueur = terminaison(nbrT).Length
            ' InStr returns a 1-based position and Select expects a 0-based index, hence debut -
            ' 1.
            Conjugaison.Select(debut - 1, longueur)
            Conjugaison.SelectionColor = Color.Blue
            nbrT = nbrT + 1
        Loop Until nbrT > 5

    End Sub
    Private Sub PlusParfait_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PlusParfait.Click
        Dim terminaison() As String = {"avais ", "avais ", "avait ", "avions ", "aviez ", "avaient "}
        Dim pronom() As String = {"j' " & vbTab & vbTab, "tu " & vbTab & vbTab, "il, elle, on ", "nous " & vbTab, "vous " & vbTab, "ils, elles " & vbTab}
        Dim texte As String
        Dim nombre, debut As Integer
        Dim longueur As Integer
        Dim nbrT As Integer
        texte = ""
        For nombre = 0 To 5
            texte = texte & pronom(nombre) & vbTab & terminaison(nombre) & participe.Text & vbCr & vbLf
        Next nombre
        Conjugaison.Text = texte

        debut = 1
        nbrT = 0
        Do
            debut = InStr(debut + 1, Conjugaison.Text, terminaison(nbrT))
            longueur = terminaison(nbrT).Length
            Conjugaison.Select(debut - 1, longueur)
            Conjugaison.SelectionColor = Color.Blue
            nbrT = nbrT + 1
        Loop Until nbrT > 5

    End Sub

    Private Sub PasseAnterieur_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseAnterieur.Click
        ' These auxiliary forms are laid out as in PasseCompose_Click, and the blue colouring
        ' finds them the same way.
        Dim terminaison() As String = {"eus ", "eus ", "eut ", "eûmes ", "eûtes ", "eurent "}
        Dim pronom() As String = {"j' " & vbTab & vbTab, "tu " & vbTab & vbTab, "il, elle, on ", "nous " & vbTab, "vous " & vbTab, "ils, elles " & vbTab}
        Dim texte As String
        Dim nombre, debut As Integer
        Dim longueur As Integer
        Dim nbrT As Integer
        texte = ""
        For nombre = 0 To 5
            texte = texte & pronom(nombre) & vbTab & terminaison(nombre) & participe.Text & vbCr & vbLf
        Next nombre
        Conjugaison.Text = texte

        debut = 1
        nbrT = 0
        Do
            debut = InStr(debut + 1, Conjugaison.Text, terminaison(nbrT))
            longueur = terminaison(nbrT).Length
            Conjugaison.Select(debut - 1, longueur)
            Conjugaison.SelectionColor = Color.Blue
            nbrT = nbrT + 1
        Loop Until nbrT > 5

    End Sub

    Private Sub FuturAnterieur_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FuturAnterieur.Click
        ' "aura " is one character shorter than its neighbours. Because longueur is taken from
        ' each entry, every span still fits its own form.
        Dim terminaison() As String = {"aurai ", "auras ", "aura ", "aurons ", "aurez ", "auront "}
        Dim pronom() As String = {"j' " & vbTab & vbTab, "tu " & vbTab & vbTab, "il, elle, on ", "nous " & vbTab, "vous " & vbTab, "ils, elles " & vbTab}
        Dim texte As String
        Dim nombre, debut As Integer
        Dim longueur As Integer
        Dim nbrT As Integer
        texte = ""
        For nombre = 0 To 5
            texte = texte & pronom(nombre) & vbTab & terminaison(nombre) & participe.Text & vbCr & vbLf
        Next nombre
        Conjugaison.Text = texte

        debut = 1
        nbrT = 0
        Do
            debut = InStr(debut + 1, Conjugaison.Text, terminaison(nbrT))
            longueur = terminaison(nbrT).Length
            Conjugaison.Select(debut - 1, longueur)
            Conjugaison.SelectionColor = Color.Blue
            nbrT = nbrT + 1
        Loop Until nbrT > 5

    End Sub


    Private Sub Verbes_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Verbes.SelectedIndexChanged
        ' Surrounding spaces are trimmed from the list entry, so the substring steps below work on
        ' the bare infinitive.
        infinitif.Text = Verbes.SelectedItem.ToString.Trim(" "c)
        ' The choice is also written to AconjuguerG1, which the Activated handler reads back.
        AconjuguerG1 = infinitif.Text
        ' The last two characters of the infinitive are dropped to give the radical. An entry
        ' shorter than two characters would make the Substring length negative.
        radical.Text = infinitif.Text.Substring(0, Len(infinitif.Text) - 2)
        ' The participle is always the radical plus "é", and the compound-tense buttons append it
        ' after the auxiliary.
        participe.Text = radical.Text + "é"
        premiereL = infinitif.Text.Substring(0, 1)
    End Sub
    Private Sub PremierGroupeEler_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        ' Each time the form is activated, it rebuilds the same derived fields from AconjuguerG1,
        ' so a value set there before the form was shown is picked up.
        infinitif.Text = AconjuguerG1
        radical.Text = infinitif.Text.Substring(0, Len(infinitif.Text) - 2)
        participe.Text = radical.Text + "é"
        premiereL = infinitif.Text.Substring(0, 1)
    End Sub

    Private Sub BtnSubjonctif_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSubjonctif.Click
        ' The subjunctive appears on the separate PremierGroupeElerS form, which is opened through
        ' its default instance.
        PremierGroupeElerS.Show()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' The subjunctive form is closed together with this one, so it is not left open after this
        ' form closes.
        PremierGroupeElerS.Close()
        Me.Close()
    End Sub
End Class
