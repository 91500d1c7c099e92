''' <summary>
''' Shows a third-group verb conjugated in four subjunctive and three conditional tenses in the
''' Conjugaison rich text box, then colours part of each line. The verb comes either from the Verbes
''' list or, on activation, from ModuleTroisiemeGroupe.Aconjuguer. Both paths fill infinitif,
''' radical, participe and premiereL, which the tense handlers read, so one of them must run before
''' a tense button is clicked. Simple tenses add a padded ending to the radical and colour it red.
''' Compound tenses put an auxiliary before the participle and colour the auxiliary blue.
''' </summary>
Public Class TroisiemeVoirS
    ''' <summary>
    ''' First character of the infinitive, set by Verbes_SelectedIndexChanged and the Activated
    ''' handler. The simple-tense handlers compare it with lowercase a, e, i, o, u and é to decide
    ''' whether the first-person pronoun is elided.
    ''' </summary>
    Dim premiereL As String

#Region " subjonctif "

    Private Sub present_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles present.Click

        Dim L(), ito() As String ' variable pour récupére la
        Dim i As Integer
        Dim terminaison As String
        ' Each ending is padded with spaces to six characters so that the red-colouring loop below
        ' can select a fixed width before each line feed. With the infinitive "voir", the radical
        ' is "v" and the first line ends in "voie" followed by two spaces.
        ito = {"oie   ", "oies  ", "oie   ", "oyions", "oyiez ", "oient "}
        L = {"que je " & ControlChars.Tab & ControlChars.Tab, "que tu " & ControlChars.Tab & ControlChars.Tab, _
            "qu'il, elle, on ", "que nous " & ControlChars.Tab, "que vous " & ControlChars.Tab, "qu'ils, elles " & ControlChars.Tab, "que j' " & ControlChars.Tab & ControlChars.Tab}

        terminaison = ""
        For i = 0 To 5
            ' Only the first person (i = 0) is elided. When the verb starts with one of the listed
            ' lowercase vowels, L(6) "que j' " replaces L(0); any other initial letter, uppercase
            ' included, keeps "que je ".
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And i = 0 Then

                terminaison = terminaison & L(6) & ControlChars.Tab & radical.Text & ito(i) & ControlChars.NewLine
            Else
                terminaison = terminaison & L(i) & ControlChars.Tab & radical.Text & ito(i) & ControlChars.NewLine
            End If
        Next
        Conjugaison.Text = terminaison

        'APPLIQUER UNE COULEUR ROUGE A TOUTE TERMINAISON DE VERBE
        ' on place le curseur à l'endroit où voulons
        i = 1
        While i <> 0
            ' Each pass searches from just after the previous line feed. When none is left, InStr
            ' returns 0 and the handler exits, so one ending is coloured per line.
            i = InStr(i + 1, Conjugaison.Text, vbLf)
            If i = 0 Then
                Exit Sub
            Else
                ' InStr gives a 1-based position, so the line feed sits at 0-based index i - 1 and
                ' the six ending characters occupy i - 7 to i - 2. For a line feed found at
                ' position 20, Select(13, 6) colours indices 13 to 18. This relies on the padded
                ' ending being directly followed by the line feed in Conjugaison.Text.
                Conjugaison.Select(i - 7, 6)
                Conjugaison.SelectionColor = Color.Red
            End If
        End While
    End Sub

    Private Sub imparfait_Click_1(ByVal sender As Object, ByVal e As System.EventArgs) Handles imparfait.Click
        Dim L(), ito() As String ' variable pour récupére la
        Dim i As Integer
        Dim terminaison As String
        ' The layout matches the present, but endings are padded to seven characters ("issions" is
        ' the longest). That is why the selection below uses i - 8 and a length of 7. With "voir"
        ' the first line gives "visse".
        ito = {"isse   ", "isses  ", "ît     ", "issions", "issiez ", "issent "}
        L = {"que je " & ControlChars.Tab & ControlChars.Tab, "que tu " & ControlChars.Tab & ControlChars.Tab, _
        "qu'il, elle, on ", "que nous " & ControlChars.Tab, "que vous " & ControlChars.Tab, "qu'ils, elles " & ControlChars.Tab, "que j' " & ControlChars.Tab & ControlChars.Tab}


        terminaison = ""
        For i = 0 To 5
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And i = 0 Then

                terminaison = terminaison & L(6) & ControlChars.Tab & radical.Text & ito(i) & ControlChars.NewLine
            Else
                terminaison = terminaison & L(i) & ControlChars.Tab & radical.Text & ito(i) & ControlChars.NewLine
            End If
        Next
        Conjugaison.Text = terminaison

        'APPLIQUER UNE COULEUR ROUGE A TOUTE TERMINAISON DE VERBE
        ' on place le curseur à l'endroit où voulons
        i = 1
        While i <> 0
            i = InStr(i + 1, Conjugaison.Text, vbLf)
            If i = 0 Then
                Exit Sub
            Else
                Conjugaison.Select(i - 8, 7)
                Conjugaison.SelectionColor = Color.Red
            End If
        End While
    End Sub
    
    Private Sub Passe_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Passe.Click
        Dim terminaison, L(), ito() As String ' variable pour récupérer la conjugaison
        Dim i, d, m As Integer
        ' Each auxiliary keeps a trailing space that separates it from the participle. Because all
        ' these forms begin with a vowel, the first-person row always uses "que j' " and premiereL
        ' is not consulted.
        ito = {"aie ", "aies ", "ait ", "ayons ", "ayez ", "aient "}
        L = {"que j' " & ControlChars.Tab & ControlChars.Tab, "que tu " & ControlChars.Tab & ControlChars.Tab, "qu'il, elle, on ", _
       "que nous " & ControlChars.Tab, "que vous " & ControlChars.Tab, "qu'ils, elles " & ControlChars.Tab}
        terminaison = ""
        ' pour inserer le verbe conjugue dans la richtextbox
        For i = 0 To 5
            ' Each line is the pronoun, tabs, the auxiliary, then the participle. For "voir" the
            ' first line reads "que j'" followed by "aie vu".
            terminaison = terminaison & L(i) & ControlChars.Tab & ito(i) & participe.Text & ControlChars.NewLine
        Next

        Conjugaison.Text = terminaison

        'APPLIQUER UNE COULEUR bleu A TOUT auxiliaire DE VERBE

        i = 1
        d = 0
        While d <= 5
            ' The search for each auxiliary starts just after the previous match, so the forms are
            ' found in line order rather than all at their first occurrence.
            i = InStr(i + 1, Conjugaison.Text, ito(d))
            m = ito(d).Length

            ' InStr is 1-based while Select takes a 0-based start, hence i - 1. The length m
            ' covers the auxiliary including its trailing space.
            Conjugaison.Select(i - 1, m)
            Conjugaison.SelectionColor = Color.Blue
            d += 1
        End While
    End Sub
    Private Sub PlusParfait_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PlusParfait.Click

        Dim terminaison, L(), ito() As String ' variable pour récupérer la conjugaison
        Dim i, d, m As Integer
        ' The auxiliary is the imperfect subjunctive of avoir; building and colouring work as in
        ' Passe_Click.
        ito = {"eusse ", "eusses ", "eût ", "eussions ", "eussiez ", "eussent "}
        L = {"que j' " & ControlChars.Tab & ControlChars.Tab, "que tu " & ControlChars.Tab & ControlChars.Tab, "qu'il, elle, on ", _
       "que nous " & ControlChars.Tab, "que vous " & ControlChars.Tab, "qu'ils, elles " & ControlChars.Tab}
        terminaison = ""
        ' pour inserer le verbe conjugue dans la richtextbox
        For i = 0 To 5
            terminaison = terminaison & L(i) & ControlChars.Tab & ito(i) & participe.Text & ControlChars.NewLine
        Next

        Conjugaison.Text = terminaison

        'APPLIQUER UNE COULEUR bleu A TOUT auxiliaire DE VERBE

        i = 1
        d = 0
        While d <= 5
            i = InStr(i + 1, Conjugaison.Text, ito(d))
            m = ito(d).Length

            Conjugaison.Select(i - 1, m)
            Conjugaison.SelectionColor = Color.Blue
            d += 1
        End While
    End Sub

#End Region

#Region "conditionnel"

    Private Sub presentC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles presentC.Click

        Dim L(), ito() As String ' variable pour récupére la
        Dim i As Integer
        Dim terminaison As String
        ' The conditional endings start with "err" and are padded to eight characters, matching
        ' "erraient". With "voir" the first line becomes "je" followed by "verrais". The selection
        ' below therefore uses i - 9 and a length of 8.
        ito = {"errais  ", "errais  ", "errait  ", "errions ", "erriez  ", "erraient"}
        L = {"je " & ControlChars.Tab & ControlChars.Tab, "tu " & ControlChars.Tab & ControlChars.Tab, _
            "il, elle, on ", "nous " & ControlChars.Tab, "vous " & ControlChars.Tab, "ils, elles " & ControlChars.Tab, "j' " & ControlChars.Tab & ControlChars.Tab}
        terminaison = ""
        For i = 0 To 5
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And i = 0 Then

                terminaison = terminaison & L(6) & ControlChars.Tab & radical.Text & ito(i) & ControlChars.NewLine
            Else
                terminaison = terminaison & L(i) & ControlChars.Tab & radical.Text & ito(i) & ControlChars.NewLine
            End If
        Next
        Conjugaison.Text = terminaison

        'APPLIQUER UNE COULEUR ROUGE A TOUTE TERMINAISON DE VERBE
        ' on place le curseur à l'endroit où voulons
        i = 1
        While i <> 0
            i = InStr(i + 1, Conjugaison.Text, vbLf)
            If i = 0 Then
                Exit Sub
            Else
                Conjugaison.Select(i - 9, 8)
                Conjugaison.SelectionColor = Color.Red
            End If
        End While

    End Sub

    Private Sub PasseC1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PasseC1.Click
        Dim terminaison, L(), ito() As String ' variable pour récupérer la conjugaison
        Dim i, d, m As Integer
        ito = {"aurais ", "aurais ", "aurait ", "aurions ", "auriez ", "auraient "}
        L = {"j' " & ControlChars.Tab & ControlChars.Tab, "tu " & ControlChars.Tab & ControlChars.Tab, "il, elle, on ", _
       "nous " & ControlChars.Tab, "vous " & ControlChars.Tab, "ils, elles " & ControlChars.Tab}
        terminaison = ""
        ' pour inserer le verbe conjugue dans la richtextbox
        For i = 0 To 5
            terminaison = terminaison & L(i) & ControlChars.Tab & ito(i) & participe.Text & ControlChars.NewLine
        Next

        Conjugaison.Text = terminaison

        'APPLIQUER UNE COULEUR bleu A TOUT auxiliaire DE VERBE

        i = 1
        d = 0
        While d <= 5
            ' "aurais " is used for both je and tu. Starting the second search after the first
            ' match makes it land on the tu line instead of recolouring the je line.
            i = InStr(i + 1, Conjugaison.Text, ito(d))
            m = ito(d).Length

            Conjugaison.Select(i - 1, m)
            Conjugaison.SelectionColor = Color.Blue
            d += 1
        End While
    End Sub
    Private Sub PasseC2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PasseC2.Click
        Dim terminaison, L(), ito() As String ' variable pour récupérer la conjugaison
        Dim i, d, m As Integer
        ' This is the same auxiliary list as PlusParfait_Click, with pronouns that have no "que";
        ' it gives the second form of the conditional past.
        ito = {"eusse ", "eusses ", "eût ", "eussions ", "eussiez ", "eussent "}
        L = {"j' " & ControlChars.Tab & ControlChars.Tab, "tu " & ControlChars.Tab & ControlChars.Tab, "il, elle, on ", _
       "nous " & ControlChars.Tab, "vous " & ControlChars.Tab, "ils, elles " & ControlChars.Tab}
        terminaison = ""
        ' pour inserer le verbe conjugue dans la richtextbox
        For i = 0 To 5
            terminaison = terminaison & L(i) & ControlChars.Tab & ito(i) & participe.Text & ControlChars.NewLine
        Next

        Conjugaison.Text = terminaison

        'APPLIQUER UNE COULEUR bleu A TOUT auxiliaire DE VERBE

        i = 1
        d = 0
        While d <= 5
            i = InStr(i + 1, Conjugaison.Text, ito(d))
            m = ito(d).Length

            Conjugaison.Select(i - 1, m)
            Conjugaison.SelectionColor = Color.Blue
            d += 1
        End While
    End Sub

#End Region

    Private Sub Verbes_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Verbes.SelectedIndexChanged
        infinitif.Text = Verbes.SelectedItem.ToString
        ' The choice is stored in the module because the Activated handler reloads the verb from
        ' Aconjuguer.
        ModuleTroisiemeGroupe.Aconjuguer = infinitif.Text
        ' The radical is the infinitive without its last three characters, so "voir" gives "v" and
        ' "revoir" gives "rev". An infinitive shorter than three characters makes Substring throw.
        radical.Text = infinitif.Text.Substring(0, (Len(infinitif.Text) - 3))
        ' The participle is the radical plus "u", for example "vu".
        participe.Text = radical.Text & "u"
        premiereL = infinitif.Text.Substring(0, 1)
    End Sub

    Private Sub TroisiemeVoirS_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated

        ' This runs each time the form becomes active. It overwrites all four values from
        ' Aconjuguer, so an empty or too-short value there makes Substring throw here.
        infinitif.Text = ModuleTroisiemeGroupe.Aconjuguer
        radical.Text = infinitif.Text.Substring(0, (Len(infinitif.Text) - 3))
        participe.Text = radical.Text & "u"
        premiereL = infinitif.Text.Substring(0, 1)
    End Sub

    Private Sub Button1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Closes the TroisiemeVoir instance held by My.Forms first, then this form.
        My.Forms.TroisiemeVoir.Close()
        Me.Close()
    End Sub

End Class
