''' <summary>
''' Shows French conjugation tables in a rich text box for the verb picked in the Verbes list. The
''' radical is the infinitive minus its last five characters, and the participle is that radical
''' plus "u". Picking a verb, or activating the form, fills infinitif, radical and participe and
''' sets premiereL and derniereL, so each tense button depends on one of those two handlers having
''' run first. Simple tenses append padded endings to the radical and colour them red; compound
''' tenses put an auxiliary before the participle and colour it blue. A trailing "*" on the list
''' entry switches compound tenses to an eight-row layout with agreement suffixes.
''' </summary>
Public Class TroisiemeConnaitreS
    ''' <summary>
    ''' First character of the infinitive. A vowel or "é" makes the first-person row use the elided
    ''' pronoun entry.
    ''' </summary>
    Dim premiereL As String
    ''' <summary>
    ''' Last character of the selected list entry. "*" selects the eight-row compound layout and is
    ''' stripped from the infinitive.
    ''' </summary>
    Dim derniereL As String
    Private Sub present_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles present.Click
        ' Index 6 is the elided first-person form, used in place of index 0. The tabs keep the
        ' radical column aligned.
        Dim Pronoms() As String = {"que je " & vbTab & vbTab, "que tu " & vbTab & vbTab, "qu'il, elle, on ", "que nous " & vbTab, "que vous " & vbTab, "qu'ils, elles " & vbTab, "que j' " & vbTab & vbTab}
        ' Every ending is padded to eight characters so the highlight loop below can select a
        ' fixed width before each line break.
        Dim DernieresLettres() As String = {"aisse   ", "aisses  ", "aisse   ", "aissions", "aissiez ", "aissent "}
        Dim Conjugaison As String = ""
        Dim i As Integer
        For i = 0 To 5
            ' Only row 0 can elide. The comparison is case-sensitive and covers only these six
            ' characters, so an initial "h" or capital keeps "que je ".
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And (i = 0) Then
                Conjugaison = Conjugaison & Pronoms(6) & vbTab & radical.Text & DernieresLettres(i) & vbCrLf
            Else
                ' For connaître the radical is conn, so row 1 reads "que tu", tabs, then
                ' "connaisses  ".
                Conjugaison = Conjugaison & Pronoms(i) & vbTab & radical.Text & DernieresLettres(i) & vbCrLf
            End If
        Next
        ' Assigning Text replaces any earlier content and colouring, so the highlighting has to
        ' come after it.
        Me.Conjugaison.Text = Conjugaison
        ' Starting at 1 and searching from i + 1 visits each line feed in turn. InStr returns 0
        ' after the last one, which ends the loop.
        i = 1
        While i <> 0
            i = InStr(i + 1, Me.Conjugaison.Text, vbLf)
            If i = 0 Then Exit While
            ' i is the 1-based position of the line feed, so Select(i - 9, 8) covers the eight
            ' characters just before it, matching the padded ending width.
            Me.Conjugaison.Select(i - 9, 8)
            Me.Conjugaison.SelectionColor = System.Drawing.Color.Red
        End While
    End Sub

    Private Sub imparfait_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imparfait.Click
        Dim Pronoms() As String = {"que je " & vbTab & vbTab, "que tu " & vbTab & vbTab, "qu'il, elle, on ", "que nous " & vbTab, "que vous " & vbTab, "qu'ils, elles " & vbTab, "que j' " & vbTab & vbTab}
        ' The endings are padded to seven characters to match Select(i - 8, 7) below. The third
        ' person uses "ût" with no s.
        Dim DernieresLettres() As String = {"usse   ", "usses  ", "ût     ", "ussions", "ussiez ", "ussent "}
        Dim Conjugaison As String = ""
        Dim i As Integer
        For i = 0 To 5
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And (i = 0) Then
                Conjugaison = Conjugaison & Pronoms(6) & vbTab & radical.Text & DernieresLettres(i) & vbCrLf
            Else
                Conjugaison = Conjugaison & Pronoms(i) & vbTab & radical.Text & DernieresLettres(i) & vbCrLf
            End If
        Next
        Me.Conjugaison.Text = Conjugaison
        i = 1
        While i <> 0
            i = InStr(i + 1, Me.Conjugaison.Text, vbLf)
            If i = 0 Then Exit While
            Me.Conjugaison.Select(i - 8, 7)
            Me.Conjugaison.SelectionColor = System.Drawing.Color.Red
        End While
    End Sub

    Private Sub Passe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Passe.Click
        ' The eight rows separate il/on from elle and ils from elles, so the participle can take
        ' feminine and plural agreement.
        Dim Pronoms() As String = {"que je " & vbTab & vbTab, "que tu " & vbTab & vbTab, "qu'il, on " & vbTab & vbTab, "qu'elle " & vbTab & vbTab, "que nous " & vbTab, "que vous " & vbTab, "qu'ils " & vbTab & vbTab, "qu'elles " & vbTab & vbTab}
        ' The first row is always the elided "que j' ", whatever premiereL holds.
        Dim Pronoms2() As String = {"que j' " & vbTab & vbTab, "que tu " & vbTab & vbTab, "qu'il, elle, on ", "que nous " & vbTab, "que vous " & vbTab, "qu'ils, elles " & vbTab}
        Dim Auxiliaire() As String = {"aie ", "aies ", "ait ", "ayons ", "ayez ", "aient "}
        Dim DebutParticipes1() As String = {"sois ", "sois ", "soit ", "soit ", "soyons ", "soyez ", "soient ", "soient "}
        Dim Conjugaison As String = ""
        Dim NbrPronoms As Integer
        Dim i As Integer
        Dim ChangementLente As Integer
        ' Any last character other than "*" gives the six-row layout built on the Auxiliaire
        ' table.
        If derniereL <> "*" Then
            For j As Integer = 0 To 5
                Conjugaison = Conjugaison & Pronoms2(j) & vbTab & Auxiliaire(j) & participe.Text & vbCrLf
            Next
        Else
            For j As Integer = 0 To 2
                Conjugaison = Conjugaison & Pronoms(j) & vbTab & DebutParticipes1(j) & participe.Text & vbCrLf
            Next
            ' Row 3 adds "e", rows 4 to 6 add "s" and row 7 adds "es". With participle connu this
            ' gives connue, connus and connues.
            Conjugaison = Conjugaison & Pronoms(3) & vbTab & DebutParticipes1(3) & participe.Text & "e" & vbCrLf
            For j As Integer = 4 To 6
                Conjugaison = Conjugaison & Pronoms(j) & vbTab & DebutParticipes1(j) & participe.Text & "s" & vbCrLf
            Next
            Conjugaison = Conjugaison & Pronoms(7) & vbTab & DebutParticipes1(7) & participe.Text & "es" & vbCrLf
        End If
        Me.Conjugaison.Text = Conjugaison
        i = 1
        If derniereL <> "*" Then
            For NbrPronoms = 0 To 5
                ' Each search starts one past the previous match. Repeated forms such as "soit "
                ' at rows 2 and 3 therefore land on successive lines, not the same one.
                i = InStr(i + 1, Me.Conjugaison.Text, Auxiliaire(NbrPronoms))
                ChangementLente = Auxiliaire(NbrPronoms).Length
                ' InStr is 1-based and Select is zero-based, hence i - 1. The highlighted length
                ' includes the auxiliary's trailing space.
                Me.Conjugaison.Select(i - 1, ChangementLente)
                Me.Conjugaison.SelectionColor = System.Drawing.Color.Blue
            Next
        Else
            For NbrPronoms = 0 To 7
                i = InStr(i + 1, Me.Conjugaison.Text, DebutParticipes1(NbrPronoms))
                ChangementLente = DebutParticipes1(NbrPronoms).Length
                Me.Conjugaison.Select(i - 1, ChangementLente)
                Me.Conjugaison.SelectionColor = System.Drawing.Color.Blue
            Next
        End If
    End Sub

    Private Sub PlusParfait_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PlusParfait.Click
        Dim Pronoms() As String = {"que je " & vbTab & vbTab, "que tu " & vbTab & vbTab, "qu'il, on " & vbTab & vbTab, "qu'elle " & vbTab & vbTab, "que nous " & vbTab, "que vous " & vbTab, "qu'ils " & vbTab & vbTab, "qu'elles " & vbTab & vbTab}
        Dim Pronoms2() As String = {"que j' " & vbTab & vbTab, "que tu " & vbTab & vbTab, "qu'il, elle, on ", "que nous " & vbTab, "que vous " & vbTab, "qu'ils, elles " & vbTab}
        ' The row layout and highlighting match the Passe handler; only the auxiliary tables
        ' differ.
        Dim Auxiliaire() As String = {"eusse ", "eusses ", "eût ", "eussions ", "eussiez ", "eussent "}
        Dim DebutParticipes1() As String = {"fusse ", "fusses ", "fût ", "fût ", "fussions ", "fussiez ", "fussent ", "fussent "}
        Dim Conjugaison As String = ""
        Dim NbrPronoms As Integer
        Dim i As Integer
        Dim ChangementLente As Integer
        If derniereL <> "*" Then
            For j As Integer = 0 To 5
                Conjugaison = Conjugaison & Pronoms2(j) & vbTab & Auxiliaire(j) & participe.Text & vbCrLf
            Next
        Else
            For j As Integer = 0 To 2
                Conjugaison = Conjugaison & Pronoms(j) & vbTab & DebutParticipes1(j) & participe.Text & vbCrLf
            Next
            Conjugaison = Conjugaison & Pronoms(3) & vbTab & DebutParticipes1(3) & participe.Text & "e" & vbCrLf
            For j As Integer = 4 To 6
                Conjugaison = Conjugaison & Pronoms(j) & vbTab & DebutParticipes1(j) & participe.Text & "s" & vbCrLf
            Next
            Conjugaison = Conjugaison & Pronoms(7) & vbTab & DebutParticipes1(7) & participe.Text & "es" & vbCrLf
        End If
        Me.Conjugaison.Text = Conjugaison
        i = 1
        If derniereL <> "*" Then
            For NbrPronoms = 0 To 5
                i = InStr(i + 1, Me.Conjugaison.Text, Auxiliaire(NbrPronoms))
                ChangementLente = Auxiliaire(NbrPronoms).Length
                Me.Conjugaison.Select(i - 1, ChangementLente)
                Me.Conjugaison.SelectionColor = System.Drawing.Color.Blue
            Next
        Else
            For NbrPronoms = 0 To 7
                i = InStr(i + 1, Me.Conjugaison.Text, DebutParticipes1(NbrPronoms))
                ChangementLente = DebutParticipes1(NbrPronoms).Length
                Me.Conjugaison.Select(i - 1, ChangementLente)
                Me.Conjugaison.SelectionColor = System.Drawing.Color.Blue
            Next
        End If
    End Sub

    Private Sub presentC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles presentC.Click
        ' These pronouns have no "que", and index 6 is again the elided first-person form.
        Dim Pronoms() As String = {"je " & vbTab & vbTab, "tu " & vbTab & vbTab, "il, elle, on ", "nous " & vbTab, "vous " & vbTab, "ils, elles " & vbTab, "j' " & vbTab & vbTab}
        ' The endings are padded to nine characters to match Select(i - 10, 9) below; "aîtraient"
        ' already fills nine.
        Dim DernieresLettres() As String = {"aîtrais  ", "aîtrais  ", "aîtrait  ", "aîtrions ", "aîtriez  ", "aîtraient"}
        Dim Conjugaison As String = ""
        Dim i As Integer
        For i = 0 To 5
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And (i = 0) Then
                Conjugaison = Conjugaison & Pronoms(6) & vbTab & radical.Text & DernieresLettres(i) & vbCrLf
            Else
                Conjugaison = Conjugaison & Pronoms(i) & vbTab & radical.Text & DernieresLettres(i) & vbCrLf
            End If
        Next
        Me.Conjugaison.Text = Conjugaison
        i = 1
        While i <> 0
            i = InStr(i + 1, Me.Conjugaison.Text, vbLf)
            If i = 0 Then Exit While
            ' Selects the nine characters immediately before each line feed, which is the padded
            ' conditional ending.
            Me.Conjugaison.Select(i - 10, 9)
            Me.Conjugaison.SelectionColor = System.Drawing.Color.Red
        End While
    End Sub

    Private Sub PasseC1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseC1.Click
        Dim Pronoms() As String = {"je " & vbTab & vbTab, "tu " & vbTab & vbTab, "il, on " & vbTab, "elle " & vbTab & vbTab, "nous " & vbTab, "vous " & vbTab, "ils " & vbTab & vbTab, "elles " & vbTab}
        Dim Pronoms2() As String = {"j' " & vbTab & vbTab, "tu " & vbTab & vbTab, "il, elle, on ", "nous " & vbTab, "vous " & vbTab, "ils, elles " & vbTab}
        ' Conditional auxiliaries used with the subjunctive handlers' layout and blue
        ' highlighting, but with the pronouns that have no "que".
        Dim Auxiliaire() As String = {"aurais ", "aurais ", "aurait ", "aurions ", "auriez ", "auraient "}
        Dim DebutParticipes1() As String = {"serais ", "serais ", "serait ", "serait ", "serions ", "seriez ", "seraient ", "seraient "}
        Dim Conjugaison As String = ""
        Dim NbrPronoms As Integer
        Dim i As Integer
        Dim ChangementLente As Integer
        If derniereL <> "*" Then
            For j As Integer = 0 To 5
                Conjugaison = Conjugaison & Pronoms2(j) & vbTab & Auxiliaire(j) & participe.Text & vbCrLf
            Next
        Else
            For j As Integer = 0 To 2
                Conjugaison = Conjugaison & Pronoms(j) & vbTab & DebutParticipes1(j) & participe.Text & vbCrLf
            Next
            Conjugaison = Conjugaison & Pronoms(3) & vbTab & DebutParticipes1(3) & participe.Text & "e" & vbCrLf
            For j As Integer = 4 To 6
                Conjugaison = Conjugaison & Pronoms(j) & vbTab & DebutParticipes1(j) & participe.Text & "s" & vbCrLf
            Next
            Conjugaison = Conjugaison & Pronoms(7) & vbTab & DebutParticipes1(7) & participe.Text & "es" & vbCrLf
        End If
        Me.Conjugaison.Text = Conjugaison
        i = 1
        If derniereL <> "*" Then
            For NbrPronoms = 0 To 5
                i = InStr(i + 1, Me.Conjugaison.Text, Auxiliaire(NbrPronoms))
                ChangementLente = Auxiliaire(NbrPronoms).Length
                Me.Conjugaison.Select(i - 1, ChangementLente)
                Me.Conjugaison.SelectionColor = System.Drawing.Color.Blue
            Next
        Else
            For NbrPronoms = 0 To 7
                i = InStr(i + 1, Me.Conjugaison.Text, DebutParticipes1(NbrPronoms))
                ChangementLente = DebutParticipes1(NbrPronoms).Length
                Me.Conjugaison.Select(i - 1, ChangementLente)
                Me.Conjugaison.SelectionColor = System.Drawing.Color.Blue
            Next
        End If
    End Sub

    Private Sub PasseC2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseC2.Click
        Dim Pronoms() As String = {"je " & vbTab & vbTab, "tu " & vbTab & vbTab, "il, on " & vbTab, "elle " & vbTab & vbTab, "nous " & vbTab, "vous " & vbTab, "ils " & vbTab & vbTab, "elles " & vbTab}
        Dim Pronoms2() As String = {"j' " & vbTab & vbTab, "tu " & vbTab & vbTab, "il, elle, on ", "nous " & vbTab, "vous " & vbTab, "ils, elles " & vbTab}
        ' Same auxiliary tables as PlusParfait, paired with the pronouns that have no "que".
        Dim Auxiliaire() As String = {"eusse ", "eusses ", "eût ", "eussions ", "eussiez ", "eussent "}
        Dim DebutParticipes1() As String = {"fusse ", "fusses ", "fût ", "fût ", "fussions ", "fussiez ", "fussent ", "fussent "}
        Dim Conjugaison As String = ""
        Dim NbrPronoms As Integer
        Dim i As Integer
        Dim ChangementLente As Integer
        If derniereL <> "*" Then
            For j As Integer = 0 To 5
                Conjugaison = Conjugaison & Pronoms2(j) & vbTab & Auxiliaire(j) & participe.Text & vbCrLf
            Next
        Else
            For j As Integer = 0 To 2
                Conjugaison = Conjugaison & Pronoms(j) & vbTab & DebutParticipes1(j) & participe.Text & vbCrLf
            Next
            Conjugaison = Conjugaison & Pronoms(3) & vbTab & DebutParticipes1(3) & participe.Text & "e" & vbCrLf
            For j As Integer = 4 To 6
                Conjugaison = Conjugaison & Pronoms(j) & vbTab & DebutParticipes1(j) & participe.Text & "s" & vbCrLf
            Next
            Conjugaison = Conjugaison & Pronoms(7) & vbTab & DebutParticipes1(7) & participe.Text & "es" & vbCrLf
        End If
        Me.Conjugaison.Text = Conjugaison
        i = 1
        If derniereL <> "*" Then
            For NbrPronoms = 0 To 5
                i = InStr(i + 1, Me.Conjugaison.Text, Auxiliaire(NbrPronoms))
                ChangementLente = Auxiliaire(NbrPronoms).Length
                Me.Conjugaison.Select(i - 1, ChangementLente)
                Me.Conjugaison.SelectionColor = System.Drawing.Color.Blue
            Next
        Else
            For NbrPronoms = 0 To 7
                i = InStr(i + 1, Me.Conjugaison.Text, DebutParticipes1(NbrPronoms))
                ChangementLente = DebutParticipes1(NbrPronoms).Length
                Me.Conjugaison.Select(i - 1, ChangementLente)
                Me.Conjugaison.SelectionColor = System.Drawing.Color.Blue
            Next
        End If
    End Sub

    Private Sub Verbes_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Verbes.SelectedIndexChanged
        ' Aconjuguer keeps the selection so the Activated handler can rebuild the same fields when
        ' the form is activated again.
        Dim Conjuguer As String = Me.Verbes.SelectedItem.ToString
        Aconjuguer = Conjuguer
        ' The last character only flags the verb. When it is "*", the infinitive shown is the
        ' entry without it.
        derniereL = Conjuguer.Substring(Len(Conjuguer) - 1, 1)
        If derniereL = "*" Then
            Me.infinitif.Text = Conjuguer.Substring(0, Len(Verbes.SelectedItem) - 1)
        Else
            Me.infinitif.Text = Conjuguer
        End If
        ' Dropping the last five characters gives the radical, e.g. connaître (nine characters)
        ' becomes conn. An infinitive shorter than five characters makes Substring throw.
        Me.radical.Text = Me.infinitif.Text.Substring(0, Len(Me.infinitif.Text) - 5)
        ' conn plus "u" gives connu, which every compound tense reads from participe.
        Me.participe.Text = Me.radical.Text & "u"
        ' Read after the "*" is stripped, so the elision check sees the infinitive's real first
        ' letter.
        premiereL = Me.infinitif.Text.Substring(0, 1)
    End Sub

    Private Sub TroisiemeConnaitreS_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        ' Repeats the selection handler's derivation from the shared Aconjuguer value. That value
        ' needs at least one character, or Substring throws.
        Dim Conjuguer As String = Aconjuguer
        derniereL = Conjuguer.Substring(Len(Conjuguer) - 1, 1)
        If derniereL = "*" Then
            Me.infinitif.Text = Conjuguer.Substring(0, Aconjuguer.Length - 1)
        Else
            Me.infinitif.Text = Conjuguer
        End If
        ' Same five-character cut as the selection handler, so both paths leave radical and
        ' participe identical.
        Me.radical.Text = Me.infinitif.Text.Substring(0, Len(Me.infinitif.Text) - 5)
        Me.participe.Text = Me.radical.Text & "u"
        premiereL = Me.infinitif.Text.Substring(0, 1)
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Closes the default instance of TroisiemeConnaitre before closing this form.
        My.Forms.TroisiemeConnaitre.Close()
        Me.Close()
    End Sub
End Class
