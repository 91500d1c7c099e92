''' <summary>
''' Shows subjunctive and conditional conjugations of a verb in the Conjugaison rich text box, six
''' pronoun rows per tense, colouring the endings red or the auxiliary blue. The infinitive comes
''' either from the Verbes list or from ModuleTroisiemeGroupe.Aconjuguer when the form is activated.
''' Both paths derive radical (the infinitive minus its last three characters), participe (radical
''' plus "su") and premiereL, and every tense button reads these. Simple tenses append a padded
''' ending to radical, while compound tenses put an auxiliary form before participe.
''' </summary>
Public Class TroisiemeCoudreS
    ''' <summary>
    ''' First character of the infinitive. The simple-tense handlers compare it with lowercase a, e,
    ''' i, o, u and é to choose "que j' " or "j' " for the first row. Until a verb is loaded it is
    ''' Nothing, so no elision happens.
    ''' </summary>
    Dim premiereL As String
    Private Sub present_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles present.Click

        Dim i As Integer
        Dim  S As String

        ' Every ending is padded with spaces to five characters so the colouring loop can select a
        ' fixed width. Pro2 index 6 is the elided first person, used in place of index 0.
        Dim Pro() As String = {"se   ", "ses  ", "se   ", "sions", "siez ", "sent "}
        Dim Pro2() As String = {"que je " + vbTab + vbTab, "que tu " + vbTab + vbTab, "qu'il, elle, on ", _
                               "que nous " + vbTab, "que vous " + vbTab, "qu'ils, elles " + vbTab, "que j' " + vbTab + vbTab}

        S = ""

        For i = 0 To 5 Step 1


            ' Only the first row can change, and only lowercase vowels are tested, so an
            ' infinitive starting with "E" or "h" keeps "que je ".
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And i = 0 Then
                S = S + Pro2(6) & vbTab & radical.Text + Pro(i) + vbNewLine
            Else
                S = S + Pro2(i) & vbTab & radical.Text + Pro(i) + vbNewLine
            End If
        Next i

        Conjugaison.Text = S

        i = 1

        ' Colours each line's ending. InStr returns the 1-based position of the next Chr(10), so i
        ' - 6 is the 0-based index five characters before it; a line feed at position 20 selects
        ' indices 14 to 18. This relies on each line break being one line-feed character in the
        ' control's text. Searching from i + 1 moves past the previous match, and i = 0 ends the
        ' loop.
        Do While i <> 0

            i = InStr(i + 1, Conjugaison.Text, Chr(10)) '(code ASCII : chr(10) -> saut de ligne)

            If i = 0 Then Exit Do
            Conjugaison.Select(i - 6, 5)
            Conjugaison.SelectionColor = Color.Red

        Loop

    End Sub
    Private Sub imparfait_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imparfait.Click
        Dim i As Integer
        Dim S As String

        ' These endings are padded to eight characters to match Select(i - 9, 8) below.
        Dim Pro() As String = {"sisse   ", "sisses  ", "sît     ", "sissions", "sissiez ", "sissent "}
        Dim Pro2() As String = {"que je " + vbTab + vbTab, "que tu " + vbTab + vbTab, "qu'il, elle, on ", _
                               "que nous " + vbTab, "que vous " + vbTab, "qu'ils, elles " + vbTab, "que j' " + vbTab + vbTab}

        S = ""

        For i = 0 To 5 Step 1


            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And i = 0 Then
                S = S + Pro2(6) & vbTab & radical.Text + Pro(i) + vbNewLine
            Else
                S = S + Pro2(i) & vbTab & radical.Text + Pro(i) + vbNewLine
            End If
        Next i

        Conjugaison.Text = S

        i = 1

        Do While i <> 0

            i = InStr(i + 1, Conjugaison.Text, Chr(10)) '(code ASCII : chr(10) -> saut de ligne)

            If i = 0 Then Exit Do
            Conjugaison.Select(i - 9, 8)
            Conjugaison.SelectionColor = Color.Red

        Loop
    End Sub

    Private Sub Passe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Passe.Click
        Dim temps As String
        Dim i, j, k As Integer
        ' Every auxiliary form begins with a vowel, so proNom always uses the elided "que j' " and
        ' premiereL is not consulted. The trailing space separates the auxiliary from participe.
        Dim VoyellePro() As String = {"aie ", "aies ", "ait ", "ayons ", "ayez ", "aient "}
        Dim proNom() As String = {"que j' " + vbTab + vbTab, "que tu " + vbTab + vbTab, "qu'il, elle, on ", _
                               "que nous " + vbTab, "que vous " + vbTab, "qu'ils, elles " + vbTab}

        temps = ""

        For i = 0 To 5 Step 1
            temps = temps & proNom(i) & vbTab & VoyellePro(i) & participe.Text & vbNewLine
        Next i
        Conjugaison.Text = temps
        j = 1
        ' Finds each auxiliary form in turn with a case-sensitive search that starts just after
        ' the previous match, so rows are taken in order. j - 1 turns InStr's 1-based result into
        ' Select's 0-based index, and the selected length includes the trailing space.
        For k = 0 To 5 Step 1
            j = InStr(j + 1, Conjugaison.Text, VoyellePro(k), vbBinaryCompare)
            i = VoyellePro(k).Length
            Conjugaison.Select(j - 1, i)
            Conjugaison.SelectionColor = Color.Blue
        Next k
    End Sub

    Private Sub PlusParfait_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PlusParfait.Click
        Dim temps As String
        Dim i, j, k As Integer
        ' Same layout as Passe_Click, but with the other auxiliary in the subjunctive.
        Dim VoyellePro() As String = {"eusse ", "eusses ", "eût ", "eussions ", "eussiez ", "eussent "}
        Dim proNom() As String = {"que j' " + vbTab + vbTab, "que tu " + vbTab + vbTab, "qu'il, elle, on ", _
                               "que nous " + vbTab, "que vous " + vbTab, "qu'ils, elles " + vbTab}

        temps = ""

        For i = 0 To 5 Step 1
            temps = temps & proNom(i) & vbTab & VoyellePro(i) & participe.Text & vbNewLine
        Next i
        Conjugaison.Text = temps
        j = 1
        For k = 0 To 5 Step 1
            j = InStr(j + 1, Conjugaison.Text, VoyellePro(k), vbBinaryCompare)
            i = VoyellePro(k).Length
            Conjugaison.Select(j - 1, i)
            Conjugaison.SelectionColor = Color.Blue
        Next k
    End Sub

    Private Sub presentC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles presentC.Click
        Dim i As Integer
        Dim S As String
        ' Endings are padded to seven characters; "draient" fills all seven, which is why the loop
        ' uses Select(i - 8, 7).
        Dim Pro() As String = {"drais  ", "drais  ", "drait  ", "drions ", "driez  ", "draient"}
        Dim Pro2() As String = {"je " + vbTab + vbTab, "tu " + vbTab + vbTab, "il, elle, on ", "nous " + vbTab, "vous " + vbTab, "ils, elles " + vbTab, "j' " + vbTab + vbTab}
        S = ""
        For i = 0 To 5 Step 1
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And i = 0 Then 'condition pour prendre en compte les verbes commençant pas une voyelle
                S = S & Pro2(6) & vbTab + radical.Text + Pro(i) & vbNewLine
            Else
                S = S + Pro2(i) & vbTab & radical.Text + Pro(i) & vbNewLine
            End If
        Next i
        Conjugaison.Text = S
        i = 1
        Do While i <> 0
            i = InStr(i + 1, Conjugaison.Text, Chr(10)) '(code ASCII : chr(10) -> saut de ligne)
            If i = 0 Then Exit Do
            Conjugaison.Select(i - 8, 7)
            Conjugaison.SelectionColor = Color.Red
        Loop
    End Sub

    Private Sub PasseC1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseC1.Click
        Dim temps As String
        Dim i, j, k As Integer
        ' Same construction as Passe_Click without "que", using the conditional forms of the
        ' auxiliary.
        Dim VoyellePro() As String = {"aurais ", "aurais ", "aurait ", "aurions ", "auriez ", "auraient "}
        Dim proNom() As String = {"j' " + vbTab + vbTab, _
                               "tu " + vbTab + vbTab, "il, elle, on ", "nous " + vbTab, "vous " + vbTab, "ils, elles " + vbTab}

        temps = ""

        For i = 0 To 5 Step 1
            temps = temps & proNom(i) & vbTab & VoyellePro(i) & participe.Text & vbNewLine
        Next i
        Conjugaison.Text = temps
        j = 1
        For k = 0 To 5 Step 1
            j = InStr(j + 1, Conjugaison.Text, VoyellePro(k), vbBinaryCompare)
            i = VoyellePro(k).Length
            Conjugaison.Select(j - 1, i)
            Conjugaison.SelectionColor = Color.Blue
        Next k
    End Sub

    Private Sub PasseC2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseC2.Click
        Dim temps As String
        Dim i, j, k As Integer
        ' Same auxiliary forms as PlusParfait_Click, but with pronouns lacking "que".
        Dim VoyellePro() As String = {"eusse ", "eusses ", "eût ", "eussions ", "eussiez ", "eussent "}
        Dim proNom() As String = {"j' " + vbTab + vbTab, _
                               "tu " + vbTab + vbTab, "il, elle, on ", "nous " + vbTab, "vous " + vbTab, "ils, elles " + vbTab}

        temps = ""

        For i = 0 To 5 Step 1
            temps = temps & proNom(i) & vbTab & VoyellePro(i) & participe.Text & vbNewLine
        Next i
        Conjugaison.Text = temps
        j = 1
        For k = 0 To 5 Step 1
            j = InStr(j + 1, Conjugaison.Text, VoyellePro(k), vbBinaryCompare)
            i = VoyellePro(k).Length
            Conjugaison.Select(j - 1, i)
            Conjugaison.SelectionColor = Color.Blue
        Next k
    End Sub

    Private Sub Verbes_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Verbes.SelectedIndexChanged
        infinitif.Text = Verbes.SelectedItem.ToString
        ' Stores the choice in the shared module value so the Activated handler restores the same
        ' verb.
        ModuleTroisiemeGroupe.Aconjuguer = infinitif.Text
        ' Drops the last three characters, so "coudre" gives "cou" and then participe "cousu". An
        ' infinitive shorter than three characters makes Substring throw.
        radical.Text = infinitif.Text.Substring(0, Len(infinitif.Text) - 3)
        participe.Text = radical.Text + "su"
        premiereL = infinitif.Text.Substring(0, 1)

    End Sub

    Private Sub TroisiemeCoudreS_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated

        ' Runs each time the form gains focus and re-reads the shared value, so a verb chosen
        ' elsewhere is displayed. It uses the same derivation as Verbes_SelectedIndexChanged.
        infinitif.Text = ModuleTroisiemeGroupe.Aconjuguer
        radical.Text = infinitif.Text.Substring(0, Len(infinitif.Text) - 3)
        participe.Text = radical.Text + "su"
        premiereL = infinitif.Text.Substring(0, 1)
    End Sub
    
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Closes the TroisiemeCoudre default instance as well as this form.
        TroisiemeCoudre.Close()
        Me.Close()
    End Sub
End Class
