''' <summary>
''' Fills the Conjugaison rich text box with the six persons of the auxiliary avoir in the tense
''' whose button was clicked, then colours the auxiliary forms. The simple-tense handlers pad each
''' form to one fixed width per tense and colour it red by counting back from each line feed. The
''' compound-tense handlers append the text of participe to the auxiliary and colour only the
''' auxiliary blue by searching for it. Each click replaces the whole text of the box. The last two
''' handlers open and close the separate AuxiliaireAvoirS form through its My.Forms default
''' instance.
''' </summary>
Public Class AuxiliaireAvoir
    Private Sub present_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles present.Click
        Dim I As Integer
        Dim Conjugai As String
        ' Every form is padded with spaces to five characters, the width that the Select call in
        ' the loop below relies on; an entry of another length would shift the red span.
        Dim Conju() As String = {"ai   ", "as   ", "a    ", "avons", "avez ", "ont  "}
        ' Tabs after the shorter pronouns push the conjugated forms towards a common column; the
        ' third pronoun is long enough to go without one.
        Dim Pronom() As String = {"j' " + ControlChars.Tab + ControlChars.Tab, "tu " + ControlChars.Tab + ControlChars.Tab, "il, elle, on ", "nous " + ControlChars.Tab, "vous " + ControlChars.Tab, "ils, elles " + ControlChars.Tab}

        Conjugai = ""
        For I = 0 To 5
            ' Each line ends with ControlChars.NewLine, so the text holds six line breaks and the
            ' colouring loop below colours six forms.
            Conjugai = Conjugai + Pronom(I) + ControlChars.Tab + Conju(I) + ControlChars.NewLine

        Next
        Me.Conjugaison.Text = Conjugai


        ' Starting at 1 makes the first InStr search begin at position 2; no line feed can sit at
        ' position 1 because the first line starts with a pronoun.
        I = 1
        Do While I <> 0

            ' InStr is 1-based and returns 0 once no further line feed exists, which ends the loop
            ' after the sixth line.
            I = InStr(I + 1, Me.Conjugaison.Text, ControlChars.Lf)

            If I = 0 Then
                Exit Do
            End If
            ' With each line break held as a single line feed, the padded form ends just before
            ' it: the first line is "j' " plus three tabs and "ai   ", 11 characters, so the line
            ' feed is at 1-based position 12 and Select(6, 5) covers 0-based characters 6 to 10,
            ' exactly "ai   ".
            Me.Conjugaison.Select(I - 6, 5)
            Me.Conjugaison.SelectionColor = Color.Red

        Loop

    End Sub

    Private Sub imparfait_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imparfait.Click
        Dim I As Integer
        Dim Conjugai As String
        ' Widened to seven characters to fit "avaient", so the selection below uses I - 8 and
        ' length 7.
        Dim Conju() As String = {"avais  ", "avais  ", "avait  ", "avions ", "aviez  ", "avaient"}
        Dim Pronom() As String = {"j' " + ControlChars.Tab + ControlChars.Tab, "tu " + ControlChars.Tab + ControlChars.Tab, "il, elle, on ", "nous " + ControlChars.Tab, "vous " + ControlChars.Tab, "ils, elles " + ControlChars.Tab}

        Conjugai = ""
        For I = 0 To 5
            Conjugai = Conjugai + Pronom(I) + ControlChars.Tab + Conju(I) + ControlChars.NewLine

        Next
        Me.Conjugaison.Text = Conjugai


        I = 1
        Do While I <> 0

            I = InStr(I + 1, Me.Conjugaison.Text, ControlChars.Lf)

            If I = 0 Then
                Exit Do
            End If
            Me.Conjugaison.Select(I - 8, 7)
            Me.Conjugaison.SelectionColor = Color.Red

        Loop
    End Sub

    Private Sub futur_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles futur.Click
        Dim I As Integer
        Dim Conjugai As String
        ' Six characters wide to fit "aurons" and "auront", matching Select(I - 7, 6) below.
        Dim Conju() As String = {"aurai ", "auras ", "aura  ", "aurons", "aurez ", "auront"}
        Dim Pronom() As String = {"j' " + ControlChars.Tab + ControlChars.Tab, "tu " + ControlChars.Tab + ControlChars.Tab, "il, elle, on ", "nous " + ControlChars.Tab, "vous " + ControlChars.Tab, "ils, elles " + ControlChars.Tab}

        Conjugai = ""
        For I = 0 To 5
            Conjugai = Conjugai + Pronom(I) + ControlChars.Tab + Conju(I) + ControlChars.NewLine

        Next
        Me.Conjugaison.Text = Conjugai


        I = 1
        Do While I <> 0

            I = InStr(I + 1, Me.Conjugaison.Text, ControlChars.Lf)

            If I = 0 Then
                Exit Do
            End If
            Me.Conjugaison.Select(I - 7, 6)
            Me.Conjugaison.SelectionColor = Color.Red

        Loop
    End Sub

    Private Sub imperatif_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imperatif.Click
        Dim I As Integer
        Dim Conjugai As String
        ' The imperative has only three persons and no pronouns; each form sits in a
        ' seven-character field with two leading spaces.
        Dim Conju() As String = {"  aie  ", "  ayons", "  ayez "}

        Conjugai = ""
        For I = 0 To 2
            Conjugai = Conjugai + Conju(I) + ControlChars.NewLine

        Next
        Me.Conjugaison.Text = Conjugai


        I = 1
        Do While I <> 0

            I = InStr(I + 1, Me.Conjugaison.Text, ControlChars.Lf)

            If I = 0 Then
                Exit Do
            End If
            ' Five characters ending just before each line feed skip the two leading spaces, so
            ' "ayons" is coloured in full and "aie" together with its two trailing spaces.
            Me.Conjugaison.Select(I - 6, 5)
            Me.Conjugaison.SelectionColor = Color.Red

        Loop
    End Sub

    Private Sub PasseSimple_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseSimple.Click
        Dim I As Integer
        Dim Conjugai As String
        ' Six characters wide to fit "eurent", matching Select(I - 7, 6) below.
        Dim Conju() As String = {"eus   ", "eus   ", "eut   ", "eûmes ", "eûtes ", "eurent"}
        Dim Pronom() As String = {"j' " + ControlChars.Tab + ControlChars.Tab, "tu " + ControlChars.Tab + ControlChars.Tab, "il, elle, on ", "nous " + ControlChars.Tab, "vous " + ControlChars.Tab, "ils, elles " + ControlChars.Tab}

        Conjugai = ""
        For I = 0 To 5
            Conjugai = Conjugai + Pronom(I) + ControlChars.Tab + Conju(I) + ControlChars.NewLine

        Next
        Me.Conjugaison.Text = Conjugai


        I = 1
        Do While I <> 0

            I = InStr(I + 1, Me.Conjugaison.Text, ControlChars.Lf)

            If I = 0 Then
                Exit Do
            End If
            Me.Conjugaison.Select(I - 7, 6)
            Me.Conjugaison.SelectionColor = Color.Red

        Loop

    End Sub

    Private Sub PasseCompose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseCompose.Click
        Dim I, S, T As Integer
        Dim Conjugai As String
        ' These forms carry one trailing space and no padding, because they are located by search
        ' rather than by a fixed offset; the space also separates them from the participle.
        Dim Conju() As String = {"ai ", "as ", "a ", "avons ", "avez ", "ont "}
        Dim Pronom() As String = {"j' " + ControlChars.Tab + ControlChars.Tab, "tu " + ControlChars.Tab + ControlChars.Tab, "il, elle, on ", "nous " + ControlChars.Tab, "vous " + ControlChars.Tab, "ils, elles " + ControlChars.Tab}

        Conjugai = ""
        For I = 0 To 5
            ' participe is read for every line, so all six lines share whatever the user typed
            ' there; an empty participle leaves only the auxiliary.
            Conjugai = Conjugai + Pronom(I) + ControlChars.Tab + Conju(I) + participe.Text + ControlChars.NewLine

        Next
        Me.Conjugaison.Text = Conjugai


        ' S holds the 1-based position of the previous match, and searching from S + 1 keeps each
        ' search moving forward so the six matches follow the six lines in order.
        S = 1
        For T = 0 To 5
            S = InStr(S + 1, Me.Conjugaison.Text, Conju(T))
            I = Conju(T).Length

            ' InStr gives a 1-based position while Select takes a 0-based start, hence S - 1; the
            ' length includes the trailing space, so the participle stays uncoloured.
            Me.Conjugaison.Select(S - 1, I)
            Me.Conjugaison.SelectionColor = Color.Blue

        Next
    End Sub

    Private Sub PlusParfait_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PlusParfait.Click
        Dim I, S, T As Integer
        Dim Conjugai As String
        Dim Conju() As String = {"avais ", "avais ", "avait ", "avions ", "aviez ", "avaient "}
        Dim Pronom() As String = {"j' " + ControlChars.Tab + ControlChars.Tab, "tu " + ControlChars.Tab + ControlChars.Tab, "il, elle, on ", "nous " + ControlChars.Tab, "vous " + ControlChars.Tab, "ils, elles " + ControlChars.Tab}

        Conjugai = ""
        For I = 0 To 5
            Conjugai = Conjugai + Pronom(I) + ControlChars.Tab + Conju(I) + participe.Text + ControlChars.NewLine

        Next
        Me.Conjugaison.Text = Conjugai


        S = 1
        For T = 0 To 5
            ' Both je and tu use "avais ", so the search for tu's form must start past the first
            ' match, or the je line would be coloured twice and the tu line not at all.
            S = InStr(S + 1, Me.Conjugaison.Text, Conju(T))
            I = Conju(T).Length

            Me.Conjugaison.Select(S - 1, I)
            Me.Conjugaison.SelectionColor = Color.Blue

        Next
    End Sub

    Private Sub PasseAnterieur_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseAnterieur.Click
        Dim I, S, T As Integer
        Dim Conjugai As String
        ' "eus " repeats for je and tu, the same case the forward-moving search start handles in
        ' the plus-que-parfait handler.
        Dim Conju() As String = {"eus ", "eus ", "eut ", "eûmes ", "eûtes ", "eurent "}
        Dim Pronom() As String = {"j' " + ControlChars.Tab + ControlChars.Tab, "tu " + ControlChars.Tab + ControlChars.Tab, "il, elle, on ", "nous " + ControlChars.Tab, "vous " + ControlChars.Tab, "ils, elles " + ControlChars.Tab}

        Conjugai = ""
        For I = 0 To 5
            Conjugai = Conjugai + Pronom(I) + ControlChars.Tab + Conju(I) + participe.Text + ControlChars.NewLine

        Next
        Me.Conjugaison.Text = Conjugai


        S = 1
        For T = 0 To 5
            S = InStr(S + 1, Me.Conjugaison.Text, Conju(T))
            I = Conju(T).Length

            Me.Conjugaison.Select(S - 1, I)
            Me.Conjugaison.SelectionColor = Color.Blue

        Next

    End Sub

    Private Sub FuturAnterieur_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FuturAnterieur.Click

        Dim I, S, T As Integer
        Dim Conjugai As String
        ' The same forms as the futur handler, without the fixed-width padding, since this handler
        ' finds them by search.
        Dim Conju() As String = {"aurai ", "auras ", "aura ", "aurons ", "aurez ", "auront "}
        Dim Pronom() As String = {"j' " + ControlChars.Tab + ControlChars.Tab, "tu " + ControlChars.Tab + ControlChars.Tab, "il, elle, on ", "nous " + ControlChars.Tab, "vous " + ControlChars.Tab, "ils, elles " + ControlChars.Tab}

        Conjugai = ""
        For I = 0 To 5
            Conjugai = Conjugai + Pronom(I) + ControlChars.Tab + Conju(I) + participe.Text + ControlChars.NewLine

        Next
        Me.Conjugaison.Text = Conjugai


        S = 1
        For T = 0 To 5
            S = InStr(S + 1, Me.Conjugaison.Text, Conju(T))
            I = Conju(T).Length

            Me.Conjugaison.Select(S - 1, I)
            Me.Conjugaison.SelectionColor = Color.Blue

        Next


    End Sub

    Private Sub BtnSubjonctif_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSubjonctif.Click
        ' Shows the default instance of AuxiliaireAvoirS while this form stays open.
        My.Forms.AuxiliaireAvoirS.Show()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' The companion form is closed through the same default instance before this form closes,
        ' so both windows go away together.
        My.Forms.AuxiliaireAvoirS.Close()
        Me.Close()
    End Sub
End Class
