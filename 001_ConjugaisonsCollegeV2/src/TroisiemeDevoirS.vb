' Builds six-person conjugation tables for the verb held in the shared Aconjuguer value. It writes
' them into the Conjugaison rich text box, coloring endings red or auxiliaries blue. The Activated
' handler and the verb list both derive the radical, the participle and the first letter from the
' infinitive. Every tense button reads those values, so one of these handlers must run before a
' tense is shown. Simple tenses append padded endings to the radical and color them by position;
' compound tenses put an auxiliary before the participle and color each auxiliary by searching for
' its text.
Imports ConjugaisonsCollegeV2.ModuleTroisiemeGroupe
Public Class TroisiemeDevoirS
    ''' <summary>
    ''' First character of the infinitive. The simple tenses compare it case-sensitively against a,
    ''' e, i, o, u and é to choose the elided first-person subject.
    ''' </summary>
    Private premiereL As String
    Private Sub present_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles present.Click
        Dim j As Integer
        Dim AUX As String
        Dim Sujet() As String
        Dim FinP() As String 'énonce la ou les typs de fins de mots
        ' Each ending is padded with spaces to exactly six characters, because the coloring loop
        ' below selects a fixed six characters before each line feed.
        FinP = {"oive  ", "oives ", "oive  ", "evions", "eviez ", "oivent"}
        ' The seventh entry is the elided form, used only for the first person when the verb
        ' starts with a vowel; the tabs roughly align the verb column.
        Sujet = {"que je " & vbTab & vbTab, "que tu " & vbTab & vbTab, "qu'il, elle, on ", "que nous " & vbTab, "que vous " & vbTab, "qu'ils, elles " & vbTab, "que j' " & vbTab & vbTab}
        AUX = ""
        For j = 0 To 5
            ' Example: for an infinitive starting with "a", the first line uses "que j' " instead
            ' of "que je "; the other five persons are unaffected.
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And j = 0 Then
                AUX = AUX + Sujet(6) + vbTab + radical.Text + FinP(j) + vbNewLine
            Else
                AUX = AUX + Sujet(j) + vbTab + radical.Text + FinP(j) + vbNewLine
            End If
        Next j
        Conjugaison.Text = AUX
        ' InStr is one-based and j starts at 1, so each search begins just after the previous line
        ' feed; the loop ends once no further line feed is found.
        j = 1
        While j <> 0
            j = InStr(j + 1, Me.Conjugaison.Text, vbLf)
            If j > 0 Then
                ' The range ends right before the line feed. Example: a line feed at one-based
                ' position 20 gives Select(13, 6), covering zero-based indexes 13 to 18, just
                ' before the feed at index 19.
                Me.Conjugaison.Select(j - vbLf.Length - 6, 6)
                Me.Conjugaison.SelectionColor = Color.Red
            Else
                Exit While
            End If
        End While
    End Sub

    Private Sub imparfait_Click_1(ByVal sender As Object, ByVal e As System.EventArgs) Handles imparfait.Click
        Dim j As Integer
        Dim AUX As String
        Dim Sujet() As String
        Dim FinP() As String 'énonce la ou les typs de fins de mots
        ' Endings are padded to seven characters to match the seven-character selection in the
        ' coloring loop.
        FinP = {"usse   ", "usses  ", "ût     ", "ussions", "ussiez ", "ussent "}
        Sujet = {"que je " & vbTab & vbTab, "que tu " & vbTab & vbTab, "qu'il, elle, on ", "que nous " & vbTab, "que vous " & vbTab, "qu'ils, elles " & vbTab, "que j' " & vbTab & vbTab}
        AUX = ""
        For j = 0 To 5
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And j = 0 Then
                AUX = AUX + Sujet(6) + vbTab + radical.Text + FinP(j) + vbNewLine
            Else
                AUX = AUX + Sujet(j) + vbTab + radical.Text + FinP(j) + vbNewLine
            End If
        Next j
        Conjugaison.Text = AUX
        j = 1
        While j <> 0
            j = InStr(j + 1, Me.Conjugaison.Text, vbLf)
            If j > 0 Then
                Me.Conjugaison.Select(j - vbLf.Length - 7, 7)
                Me.Conjugaison.SelectionColor = Color.Red
            Else
                Exit While
            End If
        End While
    End Sub

    Private Sub Passe_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Passe.Click
        Dim j As Integer
        Dim i As Integer
        Dim k As Integer
        Dim AUX As String
        Dim Aux1() As String
        Dim Aux2() As String
        ' Each auxiliary form carries a trailing space so the participle follows it directly; its
        ' length sets how many characters are colored.
        Aux1 = {"aie ", "aies ", "ait ", "ayons ", "ayez ", "aient "}
        ' No elided variant is needed: every auxiliary begins with a vowel, so the first person
        ' always uses "que j' ".
        Aux2 = {"que j' " & vbTab & vbTab, "que tu " & vbTab & vbTab, "qu'il, elle, on ", "que nous " & vbTab, "que vous " & vbTab, "qu'ils, elles " & vbTab}
        AUX = ""
        For j = 0 To 5
            AUX = AUX + Aux2(j) + vbTab + Aux1(j) + participe.Text + vbNewLine
        Next j
        Conjugaison.Text = AUX
        j = 1
        k = 0
        Do
            ' Searching from one past the previous match walks the text in line order; the
            ' one-based result is turned into a zero-based start for Select.
            j = InStr(j + 1, Me.Conjugaison.Text, Aux1(k))
            i = Aux1(k).Length
            Me.Conjugaison.Select(j - 1, i)
            Me.Conjugaison.SelectionColor = Color.Blue
            k = k + 1
        Loop Until k > 5
    End Sub

    Private Sub PlusParfait_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PlusParfait.Click
        Dim j As Integer
        Dim i As Integer
        Dim k As Integer
        Dim AUX As String
        Dim Aux1() As String
        Dim Aux2() As String
        ' Same pattern as the past subjunctive, with the imperfect-subjunctive auxiliary forms
        ' before the participle.
        Aux1 = {"eusse ", "eusses ", "eût ", "eussions ", "eussiez ", "eussent "}
        Aux2 = {"que j' " & vbTab & vbTab, "que tu " & vbTab & vbTab, "qu'il, elle, on ", "que nous " & vbTab, "que vous " & vbTab, "qu'ils, elles " & vbTab}
        AUX = ""
        For j = 0 To 5
            AUX = AUX + Aux2(j) + vbTab + Aux1(j) + participe.Text + vbNewLine
        Next j
        Conjugaison.Text = AUX
        j = 1
        k = 0
        Do
            j = InStr(j + 1, Me.Conjugaison.Text, Aux1(k))
            i = Aux1(k).Length
            Me.Conjugaison.Select(j - 1, i)
            Me.Conjugaison.SelectionColor = Color.Blue
            k = k + 1
        Loop Until k > 5
    End Sub

    Private Sub presentC_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles presentC.Click
        Dim j As Integer
        Dim AUX As String
        Dim Sujet() As String

        Dim FinP() As String
        ' Eight-character padded endings, matching the eight-character selection below; the
        ' subjects in this tense have no "que".
        FinP = {"evrais  ", "evrais  ", "evrait  ", "evrions ", "evriez  ", "evraient"}
        Sujet = {"je " & vbTab & vbTab, "tu " & vbTab & vbTab, "il, elle, on ", "nous " & vbTab, "vous " & vbTab, "ils, elles " & vbTab, "j' " & vbTab & vbTab}
        AUX = ""
        For j = 0 To 5
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And j = 0 Then
                AUX = AUX + Sujet(6) + vbTab + radical.Text + FinP(j) + vbNewLine
            Else
                AUX = AUX + Sujet(j) + vbTab + radical.Text + FinP(j) + vbNewLine
            End If
        Next j
        Conjugaison.Text = AUX
        j = 1
        While j <> 0
            j = InStr(j + 1, Me.Conjugaison.Text, vbLf)
            If j > 0 Then
                Me.Conjugaison.Select(j - vbLf.Length - 8, 8)
                Me.Conjugaison.SelectionColor = Color.Red
            Else
                Exit While
            End If
        End While
    End Sub


    Private Sub PasseC1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PasseC1.Click
        Dim j As Integer
        Dim i As Integer
        Dim k As Integer
        Dim AUX As String
        Dim Aux1() As String
        Dim Aux2() As String
        ' Conditional auxiliary forms. The first person starts with "j' " directly, since every
        ' form begins with a vowel.
        Aux1 = {"aurais ", "aurais ", "aurait ", "aurions ", "auriez ", "auraient "}
        Aux2 = {"j' " & vbTab & vbTab, "tu " & vbTab & vbTab, "il, elle, on ", "nous " & vbTab, "vous " & vbTab, "ils, elles " & vbTab}
        AUX = ""
        For j = 0 To 5
            AUX = AUX + Aux2(j) + vbTab + Aux1(j) + participe.Text + vbNewLine
        Next j
        Conjugaison.Text = AUX
        j = 1
        k = 0
        Do
            j = InStr(j + 1, Me.Conjugaison.Text, Aux1(k))
            i = Aux1(k).Length
            Me.Conjugaison.Select(j - 1, i)
            Me.Conjugaison.SelectionColor = Color.Blue
            k = k + 1
        Loop Until k > 5
    End Sub

    Private Sub PasseC2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PasseC2.Click
        Dim j As Integer
        Dim i As Integer
        Dim k As Integer
        Dim AUX As String
        Dim Aux1() As String
        Dim Aux2() As String
        ' Same auxiliaries as the pluperfect subjunctive, but the subjects have no "que".
        Aux1 = {"eusse ", "eusses ", "eût ", "eussions ", "eussiez ", "eussent "}
        Aux2 = {"j' " & vbTab & vbTab, "tu " & vbTab & vbTab, "il, elle, on ", "nous " & vbTab, "vous " & vbTab, "ils, elles " & vbTab}
        AUX = ""
        For j = 0 To 5
            AUX = AUX + Aux2(j) + vbTab + Aux1(j) + participe.Text + vbNewLine
        Next j
        Conjugaison.Text = AUX
        j = 1
        k = 0
        Do
            j = InStr(j + 1, Me.Conjugaison.Text, Aux1(k))
            i = Aux1(k).Length
            Me.Conjugaison.Select(j - 1, i)
            Me.Conjugaison.SelectionColor = Color.Blue
            k = k + 1
        Loop Until k > 5
    End Sub

    Private Sub Verbes_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Verbes.SelectedIndexChanged
        infinitif.Text = Verbes.SelectedItem.ToString()
        ' Storing the choice in Aconjuguer lets the Activated handler restore the same verb when
        ' the form is activated again.
        Aconjuguer = infinitif.Text 'Appel du module permettant d'importer les infos de l'onglet verbes
        ' Drops the last five characters, so the infinitive needs at least five of them or
        ' Substring throws. Example: "devoir" gives radical "d" and participle "dû".
        radical.Text = infinitif.Text.Substring(0, Len(infinitif.Text) - 5) 'Radical du verbe =  infinitif du verbe cliqué
        participe.Text = radical.Text + "û"
        premiereL = infinitif.Text.Substring(0, 1)
    End Sub


    Private Sub TroisiemeDevoirS_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        'Cette fonction permet au form de prendre la valeur de Aconjuguer/la base du verbe pour effectuer toutes les conjugaisons
        infinitif.Text = Aconjuguer
        ' Same derivation as the list handler, rerun on each activation so a verb set elsewhere
        ' through Aconjuguer is picked up.
        radical.Text = infinitif.Text.Substring(0, Len(infinitif.Text) - 5)
        participe.Text = radical.Text + "û"
        premiereL = infinitif.Text.Substring(0, 1)
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Closes the default instance of TroisiemeDevoir as well as this form.
        TroisiemeDevoir.Close()
        Close()
    End Sub
End Class
