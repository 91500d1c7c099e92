''' <summary>
''' Builds a six-person conjugation table for the verb in infinitif and shows it in the Conjugaison
''' box, colouring the ending or auxiliary of each line. Choosing a verb in Verbes, or activating
''' the form, fills radical, participe and premiereL from the infinitive; every tense button reads
''' only those values, so that step must come first. Simple tenses join subject, radical and a
''' padded ending, then colour the ending red by locating each line feed. Compound tenses join
''' subject, an auxiliary form and the participle, then colour the auxiliary blue by searching for
''' each form in turn.
''' </summary>
Public Class TroisiemeAssaillirS
    ''' <summary>
    ''' First character of the infinitive, set with the other derived values. It is compared only
    ''' against lowercase a, e, i, o, u and é to decide whether the first person elides to "j'".
    ''' </summary>
    Private premiereL As String


    Private Sub present_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles present.Click

        Dim i As Integer
        Dim texte As String
        ' Index 6 is the elided subject, used only in place of index 0. The trailing tabs pad the
        ' shorter subjects so the verb forms line up in one column.
        Dim Sujet As String() = New String() {"que je " & vbTab & vbTab, "que tu " & vbTab & vbTab, "qu'il, elle, on ", "que nous " & vbTab, "que vous " & vbTab, "qu'ils, elles " & vbTab, "que j' " & vbTab & vbTab}
        ' Every ending is padded to four characters, because the colouring selects exactly four
        ' characters before each line break.
        Dim terminaison As String() = New String() {"e   ", "es  ", "e   ", "ions", "iez ", "ent "}
        texte = ""
        For i = 0 To 5

            ' For "assaillir", premiereL is "a", so the first line uses "que j' " instead of "que
            ' je ". Only i = 0 is tested because only the first person elides.
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And i = 0 Then
                texte = texte & Sujet(6) & vbTab & radical.Text & terminaison(i) & vbCrLf


            Else
                texte = texte & Sujet(i) & vbTab & radical.Text & terminaison(i) & vbCrLf

            End If
        Next i
        Conjugaison.Text = texte


        ' colorisation

        Dim posstart As Integer = 1
        Do While (posstart <> 0)
            ' InStr returns the 1-based position of the next line feed, or 0 once none is left.
            ' Select takes a 0-based index, so posstart - 5 starts four characters before the line
            ' feed. That covers the padded ending when each line ends in a lone line feed.
            posstart = InStr(posstart + 1, Conjugaison.Text, vbLf)
            ' An Integer compared with Nothing is compared with 0, so the loop stops after the
            ' last line feed. The six lines therefore give six red selections.
            If posstart = Nothing Then Exit Do
            Conjugaison.Select(posstart - 5, 4)
            Conjugaison.SelectionColor = System.Drawing.Color.Red

        Loop
        '##############################################
    End Sub

    Private Sub imparfait_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imparfait.Click
        Dim i As Integer
        Dim texte As String
        ' These endings are padded to seven characters, matching the seven characters that the
        ' colouring below selects at posstart - 8.
        Dim terminaison As String() = New String() {"isse   ", "isses  ", "ît     ", "issions", "issiez ", "issent "}
        Dim Sujet As String() = New String() {"que je " & vbTab & vbTab, "que tu " & vbTab & vbTab, "qu'il, elle, on ", "que nous " & vbTab, "que vous " & vbTab, "qu'ils, elles " & vbTab, "que j' " & vbTab & vbTab}
        texte = ""
        For i = 0 To 5

            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And i = 0 Then
                texte = texte & Sujet(6) & vbTab & radical.Text & terminaison(i) & vbCrLf


            Else
                texte = texte & Sujet(i) & vbTab & radical.Text & terminaison(i) & vbCrLf

            End If
        Next i
        Conjugaison.Text = texte

        ' colorisation

        Dim posstart As Integer = 1
        Do While (posstart <> 0)
            posstart = InStr(posstart + 1, Conjugaison.Text, vbLf)
            If posstart = Nothing Then Exit Do
            Conjugaison.Select(posstart - 8, 7)
            Conjugaison.SelectionColor = System.Drawing.Color.Red
        Loop
        '##############################################
    End Sub

    Private Sub PlusParfait_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PlusParfait.Click
        Dim i As Integer
        Dim texte As String
        ' No elision test is made here, because index 0 is already "que j' ". The auxiliary that
        ' follows always begins with a vowel.
        Dim Sujet As String() = New String() {"que j' " & vbTab & vbTab, "que tu " & vbTab & vbTab, "qu'il, elle, on ", "que nous " & vbTab, "que vous " & vbTab, "qu'ils, elles " & vbTab}
        Dim terminaison As String() = New String() {"eusse ", "eusses ", "eût ", "eussions ", "eussiez ", "eussent "}
        texte = ""
        For i = 0 To 5

            ' The auxiliary comes before the participle, so for "assaillir" the first line ends in
            ' "eusse assailli".
            texte = texte & Sujet(i) & vbTab & terminaison(i) & participe.Text & vbCrLf

        Next i
        Conjugaison.Text = texte

        ' coloration-------------------------------
        Dim Count As Integer
        Dim posstart As Integer = 1
        Dim i2 As Integer
        For i2 = 0 To 5

            ' Each search starts one character after the previous match, so the six auxiliary
            ' forms are found line by line in table order. The selection covers the form together
            ' with its trailing space.
            posstart = InStr(posstart + 1, Conjugaison.Text, terminaison(i2))
            Count = terminaison(i2).Length
            Conjugaison.Select(posstart - 1, Count)
            Conjugaison.SelectionColor = System.Drawing.Color.Blue
        Next i2
        '##############################################
    End Sub

    Private Sub Verbes_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Verbes.SelectedIndexChanged

        infinitif.Text = Verbes.SelectedItem.ToString
        ' Stores the choice in Aconjuguer, which the Activated handler reads back.
        Aconjuguer = infinitif.Text
        ' The last two characters are dropped to get the radical, and "i" is added for the
        ' participle. "assaillir" gives "assaill" and "assailli". An infinitive shorter than two
        ' characters makes Substring throw.
        radical.Text = infinitif.Text.Substring(0, Len(infinitif.Text) - 2)
        participe.Text = radical.Text & "i"
        premiereL = infinitif.Text.Substring(0, 1)

    End Sub

    Private Sub TroisiemeAssaillirS_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' Runs each time the form gains focus. It rebuilds the three boxes from Aconjuguer, so any
        ' hand edit to radical or participe is overwritten.
        infinitif.Text = Aconjuguer
        radical.Text = infinitif.Text.Substring(0, Len(infinitif.Text) - 2)
        participe.Text = radical.Text & "i"
        premiereL = infinitif.Text.Substring(0, 1)
    End Sub

    Private Sub PasseC1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseC1.Click
        Dim i As Integer
        Dim texte As String
        Dim Sujet As String() = New String() {"j' " & vbTab & vbTab, "tu " & vbTab & vbTab, "il, elle, on ", "nous " & vbTab, "vous " & vbTab, "ils, elles " & vbTab}
        Dim terminaison As String() = New String() {"aurais ", "aurais ", "aurait ", "aurions ", "auriez ", "auraient "}
        texte = ""
        For i = 0 To 5

            texte = texte & Sujet(i) & vbTab & terminaison(i) & participe.Text _
                    & vbCrLf

        Next i
        Conjugaison.Text = texte

        ' coloration-------------------------------
        Dim Count As Integer
        Dim posstart As Integer = 1
        Dim i2 As Integer
        For i2 = 0 To 5

            ' The first two entries are the same "aurais ". Because the second search starts one
            ' past the first match, it skips line one and lands on line two.
            posstart = InStr(posstart + 1, Conjugaison.Text, terminaison(i2))
            Count = terminaison(i2).Length
            Conjugaison.Select(posstart - 1, Count)
            Conjugaison.SelectionColor = System.Drawing.Color.Blue
        Next i2
        '##############################################
    End Sub

    Private Sub presentC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles presentC.Click
        Dim i As Integer
        Dim texte As String
        ' Padded to seven characters, the length of "iraient", so Select(posstart - 8, 7) covers
        ' each ending exactly.
        Dim terminaison As String() = New String() {"irais  ", "irais  ", "irait  ", "irions ", "iriez  ", "iraient"}
        ' These subjects have no "que", but index 6 still gives the elided "j' " for verbs
        ' starting with a vowel.
        Dim Sujet As String() = New String() {"je " & vbTab & vbTab, "tu " & vbTab & vbTab, "il, elle, on ", "nous " & vbTab, "vous " & vbTab, "ils, elles " & vbTab, "j' " & vbTab & vbTab}

        texte = ""
        For i = 0 To 5

            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And i = 0 Then
                texte = texte & Sujet(6) & vbTab & radical.Text & terminaison(i) & vbCrLf
            Else
                texte = texte & Sujet(i) & vbTab & radical.Text & terminaison(i) & vbCrLf


            End If
        Next i
        Conjugaison.Text = texte

        ' colorisation

        Dim posstart As Integer = 1
        Do While (posstart <> 0)
            posstart = InStr(posstart + 1, Conjugaison.Text, vbLf)
            If posstart = Nothing Then Exit Do
            Conjugaison.Select(posstart - 8, 7)
            Conjugaison.SelectionColor = System.Drawing.Color.Red
        Loop
        '##############################################

    End Sub

    Private Sub Passe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Passe.Click
        Dim i As Integer
        Dim texte As String
        Dim Sujet As String() = New String() {"que j' " & vbTab & vbTab, "que tu " & vbTab & vbTab, "qu'il, elle, on ", "que nous " & vbTab, "que vous " & vbTab, "qu'ils, elles " & vbTab}
        ' Present-subjunctive forms of the auxiliary, placed before the participle and coloured
        ' the same way as the other compound tenses.
        Dim terminaison As String() = New String() {"aie ", "aies ", "ait ", "ayons ", "ayez ", "aient "}
        texte = ""
        For i = 0 To 5

            texte = texte & Sujet(i) & vbTab & terminaison(i) & participe.Text _
                    & vbCrLf

        Next i
        Conjugaison.Text = texte

        ' coloration-------------------------------
        Dim Count As Integer
        Dim posstart As Integer = 1
        Dim i2 As Integer
        For i2 = 0 To 5

            posstart = InStr(posstart + 1, Conjugaison.Text, terminaison(i2))
            Count = terminaison(i2).Length
            Conjugaison.Select(posstart - 1, Count)
            Conjugaison.SelectionColor = System.Drawing.Color.Blue
        Next i2
        '##############################################
    End Sub

    Private Sub PasseC2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseC2.Click
        Dim i As Integer
        Dim texte As String
        ' Same auxiliary forms as PlusParfait, but with subjects that have no "que".
        Dim Sujet As String() = New String() {"j' " & vbTab & vbTab, "tu " & vbTab & vbTab, "il, elle, on ", "nous " & vbTab, "vous " & vbTab, "ils, elles " & vbTab}
        Dim terminaison As String() = New String() {"eusse ", "eusses ", "eût ", "eussions ", "eussiez ", "eussent "}
        texte = ""
        For i = 0 To 5

            texte = texte & Sujet(i) & vbTab & terminaison(i) & participe.Text _
                    & vbCrLf

        Next i
        Conjugaison.Text = texte


        ' coloration-------------------------------
        Dim Count As Integer
        Dim posstart As Integer = 1
        Dim i2 As Integer
        For i2 = 0 To 5

            posstart = InStr(posstart + 1, Conjugaison.Text, terminaison(i2))
            Count = terminaison(i2).Length
            Conjugaison.Select(posstart - 1, Count)
            Conjugaison.SelectionColor = System.Drawing.Color.Blue
        Next i2
        '##############################################
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Closes the TroisiemeAssaillir form through its My.Forms default instance, then this
        ' form, so both windows close together.
        My.Forms.TroisiemeAssaillir.Close()
        Me.Close()
    End Sub
End Class
