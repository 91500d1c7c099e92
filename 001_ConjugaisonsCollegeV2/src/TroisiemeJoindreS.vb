''' <summary>
''' Shows French conjugation tables for one verb in a rich text box, one button per tense, and each
''' click replaces the whole text. The verb comes from the Verbes list or from Aconjuguer when the
''' form is activated. Both paths set infinitif, radical, participe and the premiereL field, and the
''' three simple-tense handlers read premiereL, so one of those paths must run before a tense
''' button. Simple tenses join a pronoun, the radical and a space-padded ending for each person,
''' then color each ending red. Compound tenses join a pronoun, an auxiliary form and the
''' participle, then color each auxiliary blue.
''' </summary>
Public Class TroisiemeJoindreS
    ''' <summary>
    ''' First character of the current infinitive, compared case-sensitively with the lowercase
    ''' vowels and é to decide whether the first person elides; only the list handler and Activated
    ''' set it.
    ''' </summary>
    Dim premiereL As String
    Private Sub present_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles present.Click
        Dim i As Integer
        Dim xpp(5) As String
        Dim verbe As String
        Dim pro() As String
        Dim leProduit As String
        ' Each ending is padded with spaces to six characters so that the fixed-width red
        ' selection below covers exactly one ending per row; for radical joi the first row ends in
        ' joigne.
        xpp(0) = "gne   "
        xpp(1) = "gnes  "
        xpp(2) = "gne   "
        xpp(3) = "gnions"
        xpp(4) = "gniez "
        xpp(5) = "gnent "

        ' Index 6 holds the elided first person and is used only in place of index 0; the tabs
        ' line up the verb forms after pronouns of different lengths.
        pro = New String(6) {"que je " & vbTab & vbTab, "que tu " & vbTab & vbTab, "qu'il, elle, on ", "que nous " & vbTab, "que vous " & vbTab, "qu'ils, elles " & vbTab, "que j' " & vbTab & vbTab}
        verbe = ""

        For i = 0 To 5
            ' Only the first row can elide. Uppercase vowels and h never match, so those rows keep
            ' "que je".
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And i = 0 Then
                leProduit = verbe & pro(6) & vbTab & radical.Text & xpp(i) & vbCrLf
                verbe = leProduit
            Else
                leProduit = verbe & pro(i) & vbTab & radical.Text & xpp(i) & vbCrLf
                verbe = leProduit
            End If
        Next i
        Conjugaison.Text = verbe

        Dim Position As Integer

        ' InStr is 1-based, and a rich text box reads its line breaks back as single line feeds. A
        ' line feed found at p therefore sits at zero-based p - 1, and the six characters from p -
        ' 7 are the padded ending. Each search starts past the last hit, and the loop ends when
        ' InStr returns 0 after the sixth row.
        Position = 1
        Do While Position <> 0
            Position = InStr(Position + 1, Conjugaison.Text, vbLf)
            If Position = 0 Then Exit Do
            Conjugaison.Select(Position - 7, 6)
            Conjugaison.SelectionColor = Color.Red
        Loop
    End Sub
    Private Sub imparfait_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imparfait.Click
        Dim i As Integer
        Dim xpp(5) As String
        Dim verbe As String
        Dim pro() As String
        Dim leProduit As String
        ' Endings are padded to nine characters, the length of gnissions, to match the
        ' Select(Position - 10, 9) below.
        xpp(0) = "gnisse   "
        xpp(1) = "gnisses  "
        xpp(2) = "gnît     "
        xpp(3) = "gnissions"
        xpp(4) = "gnissiez "
        xpp(5) = "gnissent "

        pro = New String(6) {"que je " & vbTab & vbTab, "que tu " & vbTab & vbTab, "qu'il, elle, on ", "que nous " & vbTab, "que vous " & vbTab, "qu'ils, elles " & vbTab, "que j' " & vbTab & vbTab}
        verbe = ""

        For i = 0 To 5
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And i = 0 Then
                leProduit = verbe & pro(6) & vbTab & radical.Text & xpp(i) & vbCrLf
                verbe = leProduit
            Else
                leProduit = verbe & pro(i) & vbTab & radical.Text & xpp(i) & vbCrLf
                verbe = leProduit
            End If
        Next i
        Conjugaison.Text = verbe

        Dim Position As Integer

        Position = 1
        Do While Position <> 0
            Position = InStr(Position + 1, Conjugaison.Text, vbLf)
            If Position = 0 Then Exit Do
            Conjugaison.Select(Position - 10, 9)
            Conjugaison.SelectionColor = Color.Red
        Loop
    End Sub
    Private Sub Passe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Passe.Click
        Dim auxiliaire(5) As String
        Dim i, pos, [long] As Integer
        Dim pro() As String
        Dim leProduit As String

        ' Forms of avoir that keep a trailing space, so the participle follows directly and the
        ' blue highlight includes the space.
        auxiliaire(0) = "aie "
        auxiliaire(1) = "aies "
        auxiliaire(2) = "ait "
        auxiliaire(3) = "ayons "
        auxiliaire(4) = "ayez "
        auxiliaire(5) = "aient "
        ' There are only six pronouns, and the first is already elided because every auxiliary
        ' form begins with a vowel.
        pro = New String(5) {"que j' " & vbTab & vbTab, "que tu " & vbTab & vbTab, "qu'il, elle, on ", "que nous " & vbTab, "que vous " & vbTab, "qu'ils, elles " & vbTab}
        leProduit = ""
        For i = 0 To 5
            leProduit = leProduit & pro(i) & vbTab & auxiliaire(i) & participe.Text & vbCrLf
        Next i
        Conjugaison.Text = leProduit

        ' Each search starts one past the previous match, so the auxiliaries are found in row
        ' order. InStr's 1-based result minus 1 gives the zero-based Select start.
        pos = 1
        For i = 0 To 5
            pos = InStr(pos + 1, Conjugaison.Text, auxiliaire(i))
            [long] = auxiliaire(i).Length()
            Conjugaison.Select(pos - 1, [long])
            Conjugaison.SelectionColor = Color.Blue

        Next i
    End Sub
    Private Sub PlusParfait_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PlusParfait.Click
        Dim auxiliaire(5) As String
        Dim i, pos, [long] As Integer
        Dim pro() As String
        Dim leProduit As String

        ' Imperfect subjunctive of avoir, which with the "que" pronouns builds the pluperfect
        ' subjunctive.
        auxiliaire(0) = "eusse "
        auxiliaire(1) = "eusses "
        auxiliaire(2) = "eût "
        auxiliaire(3) = "eussions "
        auxiliaire(4) = "eussiez "
        auxiliaire(5) = "eussent "
        pro = New String(5) {"que j' " & vbTab & vbTab, "que tu " & vbTab & vbTab, "qu'il, elle, on ", "que nous " & vbTab, "que vous " & vbTab, "qu'ils, elles " & vbTab}
        leProduit = ""
        For i = 0 To 5
            leProduit = leProduit & pro(i) & vbTab & auxiliaire(i) & participe.Text & vbCrLf
        Next i
        Conjugaison.Text = leProduit

        pos = 1
        For i = 0 To 5
            pos = InStr(pos + 1, Conjugaison.Text, auxiliaire(i))
            [long] = auxiliaire(i).Length()
            Conjugaison.Select(pos - 1, [long])
            Conjugaison.SelectionColor = Color.Blue
        Next i
    End Sub
    Private Sub presentC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles presentC.Click
        Dim i As Integer
        Dim xpp(5) As String
        Dim verbe As String
        Dim pro() As String
        Dim leProduit As String
        ' Every ending is eight characters wide, matching Select(Position - 9, 8); radical joi
        ' plus ndrais gives joindrais.
        xpp(0) = "ndrais  "
        xpp(1) = "ndrais  "
        xpp(2) = "ndrait  "
        xpp(3) = "ndrions "
        xpp(4) = "ndriez  "
        xpp(5) = "ndraient"

        ' Bare pronouns, because the conditional takes no "que".
        pro = New String(6) {"je " & vbTab & vbTab, "tu " & vbTab & vbTab, "il, elle, on ", "nous " & vbTab, "vous " & vbTab, "ils, elles " & vbTab, "j' " & vbTab & vbTab}
        verbe = ""

        For i = 0 To 5
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And i = 0 Then
                leProduit = verbe & pro(6) & vbTab & radical.Text & xpp(i) & vbCrLf
                verbe = leProduit
            Else
                leProduit = verbe & pro(i) & vbTab & radical.Text & xpp(i) & vbCrLf
                verbe = leProduit
            End If
        Next i
        Conjugaison.Text = verbe

        Dim Position As Integer

        Position = 1
        Do While Position <> 0
            Position = InStr(Position + 1, Conjugaison.Text, vbLf)
            If Position = 0 Then Exit Do
            Conjugaison.Select(Position - 9, 8)
            Conjugaison.SelectionColor = Color.Red
        Loop
    End Sub
    Private Sub PasseC1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseC1.Click
        Dim auxiliaire(5) As String
        Dim i, pos, [long] As Integer
        Dim pro() As String
        Dim leProduit As String

        ' aurais appears in two rows, and the sequential search below depends on this. A search
        ' from the start would color the first row twice and leave the second uncolored.
        auxiliaire(0) = "aurais "
        auxiliaire(1) = "aurais "
        auxiliaire(2) = "aurait "
        auxiliaire(3) = "aurions "
        auxiliaire(4) = "auriez "
        auxiliaire(5) = "auraient "
        pro = New String(5) {"j' " & vbTab & vbTab, "tu " & vbTab & vbTab, "il, elle, on ", "nous " & vbTab, "vous " & vbTab, "ils, elles " & vbTab}
        leProduit = ""
        For i = 0 To 5
            leProduit = leProduit & pro(i) & vbTab & auxiliaire(i) & participe.Text & vbCrLf
        Next i
        Conjugaison.Text = leProduit

        pos = 1
        For i = 0 To 5
            pos = InStr(pos + 1, Conjugaison.Text, auxiliaire(i))
            [long] = auxiliaire(i).Length()
            Conjugaison.Select(pos - 1, [long])
            Conjugaison.SelectionColor = Color.Blue

        Next i
    End Sub
    Private Sub PasseC2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseC2.Click
        Dim auxiliaire(5) As String
        Dim i, pos, [long] As Integer
        Dim pro() As String
        Dim leProduit As String

        ' Same auxiliary forms as PlusParfait but with bare pronouns, which gives the second form
        ' of the past conditional.
        auxiliaire(0) = "eusse "
        auxiliaire(1) = "eusses "
        auxiliaire(2) = "eût "
        auxiliaire(3) = "eussions "
        auxiliaire(4) = "eussiez "
        auxiliaire(5) = "eussent "
        pro = New String(5) {"j' " & vbTab & vbTab, "tu " & vbTab & vbTab, "il, elle, on ", "nous " & vbTab, "vous " & vbTab, "ils, elles " & vbTab}
        leProduit = ""
        For i = 0 To 5
            leProduit = leProduit & pro(i) & vbTab & auxiliaire(i) & participe.Text & vbCrLf
        Next i
        Conjugaison.Text = leProduit

        pos = 1
        For i = 0 To 5
            pos = InStr(pos + 1, Conjugaison.Text, auxiliaire(i))
            [long] = auxiliaire(i).Length()
            Conjugaison.Select(pos - 1, [long])
            Conjugaison.SelectionColor = Color.Blue

        Next i
    End Sub
    Private Sub Verbes_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Verbes.SelectedIndexChanged
        infinitif.Text = Verbes.SelectedItem.ToString
        ' Aconjuguer is written here and read back in Activated, so the same verb is rebuilt
        ' whenever the form is reactivated.
        Aconjuguer = infinitif.Text
        ' Drops the last four characters, so the infinitive needs at least four, or Substring
        ' throws. For joindre the radical is joi and the participle joint, both reused by every
        ' tense button.
        radical.Text = infinitif.Text.Substring(0, Len(infinitif.Text) - 4)
        participe.Text = radical.Text & "nt"
        premiereL = infinitif.Text.Substring(0, 1)
    End Sub
    Private Sub TroisiemeJoindreS_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' Runs each time the form becomes active and repeats the list handler's derivation from
        ' Aconjuguer, so the fields and premiereL are ready before any list choice.
        infinitif.Text = Aconjuguer
        radical.Text = infinitif.Text.Substring(0, Len(infinitif.Text) - 4)
        participe.Text = radical.Text & "nt"
        premiereL = infinitif.Text.Substring(0, 1)
    End Sub
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Closes the form TroisiemeJoindre, then this one.
        TroisiemeJoindre.Close()
        Me.Close()
    End Sub
End Class
