''' <summary>
''' Fills a rich text box with six conjugated lines of a verb in subjunctive and conditional tenses,
''' then colours the verb part of each line. Verbes_SelectedIndexChanged and the Activated handler
''' both derive the same three values from the infinitive: radical.Text, participe.Text and
''' premiereL. The tense buttons read these values, so one of those two handlers must run first.
''' Simple tenses join the radical to padded endings and colour them red by fixed offsets before
''' each line break. Compound tenses join an auxiliary form to the participle and colour the
''' auxiliary blue by searching for it.
''' </summary>
Public Class TroisiemeTraireS
    ''' <summary>
    ''' First character of the infinitive, compared in lower case only; a vowel or "é" switches the
    ''' first-person line of the simple tenses to the elided pronoun at index 6.
    ''' </summary>
    Dim premiereL As String

    Private Sub present_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles present.Click
        ' Every ending is padded with spaces to exactly five characters, because the colouring
        ' loop below selects a fixed five-character span.
        Dim terminaisons() As String = {"ie   ", "ies  ", "ie   ", "yions", "yiez ", "ient "}
        Dim pronominaux() As String = {"que je " & vbTab & vbTab, "que tu " & vbTab & vbTab, "qu'il, elle, on ", "que nous " & vbTab, "que vous " & vbTab, "qu'ils, elles " & vbTab, "que j' " & vbTab & vbTab}
        Dim resultat As String = ""
        For nombre As Integer = 0 To 5
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And nombre = 0 Then
                resultat = resultat + pronominaux(6) + vbTab + radical.Text + terminaisons(nombre) + vbCrLf
            Else
                resultat = resultat + pronominaux(nombre) + vbTab + radical.Text + terminaisons(nombre) + vbCrLf
            End If
        Next
        Conjugaison.Text = resultat
        Dim position As Integer
        position = 1
        Do
            ' The rich text box keeps each line break as a single line feed, so for the line "que
            ' je\t\t\ttraie   \n" the five characters just before the feed are the padded ending,
            ' and position - 6 is their 0-based start; InStr returns 0 after the last line, ending
            ' the loop.
            position = InStr(position + 1, Conjugaison.Text, Chr(10))
            If position = 0 Then Exit Do
            Conjugaison.Select(position - 6, 5)
            Conjugaison.SelectionColor = Color.Red
        Loop
    End Sub

    Private Sub imparfait_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imparfait.Click
        Conjugaison.Text = "N'existe pas pour ce verbe"
    End Sub

    Private Sub Passe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Passe.Click
        Dim terminaisons() As String = {"aie ", "aies ", "ait ", "ayons ", "ayez ", "aient "}
        ' Index 0 is already the elided "que j'" because every auxiliary form here starts with a
        ' vowel, so no premiereL test is needed.
        Dim pronominaux() As String = {"que j' " & vbTab & vbTab, "que tu " & vbTab & vbTab, "qu'il, elle, on ", "que nous " & vbTab, "que vous " & vbTab, "qu'ils, elles " & vbTab}
        Dim resultat As String = ""
        For nombre As Integer = 0 To 5
            resultat = resultat + pronominaux(nombre) + vbTab + terminaisons(nombre) + participe.Text + vbCrLf
        Next
        Conjugaison.Text = resultat
        'Mise en couleur
        Dim position As Integer
        Dim lgteChaine As Integer
        position = 1
        For nombre As Integer = 0 To 5
            ' Each search starts just after the previous match, so the six forms are found in
            ' order, one per line. The trailing space keeps "aie " from matching inside "aies ",
            ' and "eusse " from matching inside "eusses ". InStr is 1-based, hence position - 1
            ' for Select.
            position = InStr(position + 1, Conjugaison.Text, terminaisons(nombre))
            lgteChaine = terminaisons(nombre).Length
            Conjugaison.Select(position - 1, lgteChaine)
            Conjugaison.SelectionColor = Color.Blue
        Next
    End Sub

    Private Sub PlusParfait_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PlusParfait.Click
        Dim terminaisons() As String = {"eusse ", "eusses ", "eût ", "eussions ", "eussiez ", "eussent "}
        Dim pronominaux() As String = {"que j' " & vbTab & vbTab, "que tu " & vbTab & vbTab, "qu'il, elle, on ", "que nous " & vbTab, "que vous " & vbTab, "qu'ils, elles " & vbTab}
        Dim resultat As String = ""
        For nombre As Integer = 0 To 5
            resultat = resultat + pronominaux(nombre) + vbTab + terminaisons(nombre) + participe.Text + vbCrLf
        Next
        Conjugaison.Text = resultat
        'Mise en couleur
        Dim position As Integer
        Dim lgteChaine As Integer
        position = 1
        For nombre As Integer = 0 To 5
            position = InStr(position + 1, Conjugaison.Text, terminaisons(nombre))
            lgteChaine = terminaisons(nombre).Length
            Conjugaison.Select(position - 1, lgteChaine)
            Conjugaison.SelectionColor = Color.Blue
        Next
    End Sub

    Private Sub presentC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles presentC.Click
        ' Endings are padded to seven characters, the length of "iraient", which matches the
        ' Select(position - 8, 7) offsets below.
        Dim terminaisons() As String = {"irais  ", "irais  ", "irait  ", "irions ", "iriez  ", "iraient"}
        Dim pronominaux() As String = {"je " & vbTab & vbTab, "tu " & vbTab & vbTab, "il, elle, on ", "nous " & vbTab, "vous " & vbTab, "ils, elles " & vbTab, "j' " & vbTab & vbTab}
        Dim resultat As String = ""
        For nombre As Integer = 0 To 5
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And nombre = 0 Then
                resultat = resultat + pronominaux(6) + vbTab + radical.Text + terminaisons(nombre) + vbCrLf
            Else
                resultat = resultat + pronominaux(nombre) + vbTab + radical.Text + terminaisons(nombre) + vbCrLf
            End If
        Next
        Conjugaison.Text = resultat
        Dim position As Integer
        position = 1
        Do
            position = InStr(position + 1, Conjugaison.Text, Chr(10))
            If position = 0 Then Exit Do
            Conjugaison.Select(position - 8, 7)
            Conjugaison.SelectionColor = Color.Red
        Loop

    End Sub

    Private Sub PasseC1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseC1.Click
        Dim terminaisons() As String = {"aurais ", "aurais ", "aurait ", "aurions ", "auriez ", "auraient "}
        Dim pronominaux() As String = {"j' " & vbTab & vbTab, "tu " & vbTab & vbTab, "il, elle, on ", "nous " & vbTab, "vous " & vbTab, "ils, elles " & vbTab}
        Dim resultat As String = ""
        For nombre As Integer = 0 To 5
            resultat = resultat + pronominaux(nombre) + vbTab + terminaisons(nombre) + participe.Text + vbCrLf
        Next
        Conjugaison.Text = resultat
        'Mise en couleur
        Dim position As Integer
        Dim lgteChaine As Integer
        position = 1
        For nombre As Integer = 0 To 5
            position = InStr(position + 1, Conjugaison.Text, terminaisons(nombre))
            lgteChaine = terminaisons(nombre).Length
            Conjugaison.Select(position - 1, lgteChaine)
            Conjugaison.SelectionColor = Color.Blue
        Next
    End Sub

    Private Sub PasseC2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseC2.Click
        Dim terminaisons() As String = {"eusse ", "eusses ", "eût ", "eussions ", "eussiez ", "eussent "}
        ' Same auxiliary forms as the pluperfect subjunctive, but with the pronouns that have no
        ' "que".
        Dim pronominaux() As String = {"j' " & vbTab & vbTab, "tu " & vbTab & vbTab, "il, elle, on ", "nous " & vbTab, "vous " & vbTab, "ils, elles " & vbTab}
        Dim resultat As String = ""
        For nombre As Integer = 0 To 5
            resultat = resultat + pronominaux(nombre) + vbTab + terminaisons(nombre) + participe.Text + vbCrLf
        Next
        Conjugaison.Text = resultat
        'Mise en couleur
        Dim position As Integer
        Dim lgteChaine As Integer
        position = 1
        For nombre As Integer = 0 To 5
            position = InStr(position + 1, Conjugaison.Text, terminaisons(nombre))
            lgteChaine = terminaisons(nombre).Length
            Conjugaison.Select(position - 1, lgteChaine)
            Conjugaison.SelectionColor = Color.Blue
        Next
    End Sub

    Private Sub Verbes_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Verbes.SelectedIndexChanged
        infinitif.Text = Verbes.SelectedItem.ToString
        Aconjuguer = infinitif.Text
        ' Drops the last three characters, so "traire" gives "tra"; the infinitive must have at
        ' least three characters or Substring throws.
        radical.Text = infinitif.Text.Substring(0, Len(infinitif.Text) - 3)
        ' The participle is the radical plus "it", for example "tra" + "it" = "trait", which the
        ' compound tenses append after the auxiliary.
        participe.Text = radical.Text + "it"
        premiereL = infinitif.Text.Substring(0, 1)
    End Sub

    Private Sub TroisiemeTraireS_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' Reloads the verb from Aconjuguer each time the form is activated, so the buttons work
        ' even before a list item is chosen. Aconjuguer must therefore already hold an infinitive
        ' of at least three characters.
        infinitif.Text = Aconjuguer
        radical.Text = infinitif.Text.Substring(0, Len(infinitif.Text) - 3)
        participe.Text = radical.Text + "it"
        premiereL = infinitif.Text.Substring(0, 1)
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Closes the TroisiemeTraire form together with this one.
        TroisiemeTraire.Close()
        Me.Close()
    End Sub
End Class
