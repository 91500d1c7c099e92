''' <summary>
''' Builds French conjugation tables for a verb and shows them in the Conjugaison rich text box,
''' colouring endings red or auxiliaries blue. Choosing a verb in Verbes, or activating the form,
''' derives the shared fields: infinitif, radical (the infinitive minus its last two letters),
''' participe (radical plus é), premiereL, derniereL and radi1. Each tense button reads only these
''' fields and rebuilds the whole text, so a verb must be set before a button is used. A trailing
''' "*" on the list entry makes the compound tenses use être instead of avoir, with the participle
''' agreeing in gender and number.
''' </summary>
Public Class PremierGroupeGerS
    ''' <summary>
    ''' Stem for je, tu, il and ils in the present subjunctive. It is the radical with its é turned into è
    ''' when that é is second or third from the end, e.g. "protég" gives "protèg".
    ''' </summary>
    Dim radi1 As String

    ''' <summary>
    ''' premiereL is the infinitive's first letter, tested against a lowercase vowel or é to elide
    ''' "que je" to "que j'". derniereL is the last character of the list entry, and "*" there
    ''' selects être as auxiliary.
    ''' </summary>
    Dim premiereL, derniereL As String

    ''' <summary>
    ''' Present subjunctive. The je, tu, il and ils rows use radi1, while nous and vous keep
    ''' radical.Text, so "protéger" gives "que je protège" but "que nous protégions".
    ''' </summary>
    Private Sub present_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles present.Click

        Dim i As Integer
        Dim i2 As String
        Dim pro As String()
        ' Every ending is padded to four characters so the colouring loop can select a fixed width
        ' back from each line break.
        Dim term() As String = New String() {"e   ", "es  ", "e   ", "ions", "iez ", "ent "}
        ' Index 6 holds the elided pronoun used in place of index 0. The tabs align the verb
        ' column.
        pro = New String() {"que je " & Chr(9) & Chr(9), "que tu " & Chr(9) & Chr(9), "qu'il, elle, on ", _
                          "que nous " & Chr(9), "que vous " & Chr(9), "qu'ils, elles " & Chr(9), "que j' " & Chr(9) & Chr(9)}

        i2 = ""


        For i = 0 To 2
            ' Only the first row elides, and only for a lowercase vowel or é. An initial h or a
            ' capital letter keeps "que je".
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And i = 0 Then
                i2 = i2 & pro(6) & Chr(9) & radi1 & term(i) & Chr(13) + Chr(10)
            Else
                i2 = i2 & pro(i) & Chr(9) & radi1 & term(i) & Chr(13) + Chr(10)
            End If
        Next

        For i = 3 To 5
            If (i = 5) Then
                i2 = i2 & pro(i) & Chr(9) & radi1 & term(i) & Chr(13) + Chr(10)
            Else
                i2 = i2 & pro(i) & Chr(9) & radical.Text & term(i) & Chr(13) + Chr(10)
            End If
        Next

        Conjugaison.Text = i2

        ' Mise en rouge des terminaisons

        i = 1
        ' i is the 1-based position of each line feed. The offsets assume each line break reads
        ' back as one character, as a RichTextBox stores it, so the ending sits at 0-based indexes
        ' i-5 to i-2. For example, a line feed at 20 colours indexes 15 to 18. The loop ends when
        ' InStr returns 0 past the last row.
        Do Until i = 0
            i = InStr(i + 1, Conjugaison.Text, Chr(10))
            If i = 0 Then Exit Do
            Conjugaison.Select(i - 5, 4) ' pour pouvoir tester avec -4
            Conjugaison.SelectionColor = Color.Red
        Loop


    End Sub

    ''' <summary>
    ''' Imperfect subjunctive. Every row uses the unchanged radical, and each ending begins with e,
    ''' so radical "mang" gives "que je mangeasse".
    ''' </summary>
    Private Sub imparfait_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imparfait.Click
        Dim i As Integer
        Dim i2 As String
        Dim pro As String()
        ' Endings are padded to eight characters to match Select(i - 9, 8) below. A longer ending
        ' would be cut short in the colouring.
        Dim term() As String = New String() {"easse   ", "easses  ", "eât     ", "eassions", "eassiez ", "eassent "}
        pro = New String() {"que je " & Chr(9) & Chr(9), "que tu " & Chr(9) & Chr(9), "qu'il, elle, on ", _
                          "que nous " & Chr(9), "que vous " & Chr(9), "qu'ils, elles " & Chr(9), "que j' " & Chr(9) & Chr(9)}

        i2 = ""

        For i = 0 To 2
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And i = 0 Then
                i2 = i2 & pro(6) & Chr(9) & radical.Text & term(i) & Chr(13) + Chr(10)
            Else
                i2 = i2 & pro(i) & Chr(9) & radical.Text & term(i) & Chr(13) + Chr(10)
            End If
        Next

        For i = 3 To 5
            i2 = i2 & pro(i) & Chr(9) & radical.Text & term(i) & Chr(13) + Chr(10)
        Next

        Conjugaison.Text = i2

        ' Mise en rouge des terminaisons

        i = 1
        Do Until i = 0
            i = InStr(i + 1, Conjugaison.Text, Chr(10))
            If i = 0 Then Exit Do
            Conjugaison.Select(i - 9, 8) ' pour pouvoir tester avec -8
            Conjugaison.SelectionColor = Color.Red
        Loop


    End Sub

    ''' <summary>
    ''' Past subjunctive. Without "*" the six rows use avoir forms and an invariable participle.
    ''' With "*" there are eight rows: il/on is split from elle and ils from elles, so the
    ''' participle can agree.
    ''' </summary>
    Private Sub Passe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Passe.Click
        Dim terme, deb, pro As String()
        Dim i, i1, i2 As Integer
        Dim ch As String
        Dim pronp1 As String()

        ' deb and pro are paired index by index. "soit " and "soient " appear twice because the
        ' masculine and feminine rows each need their own copy, which the blue colouring loop also
        ' relies on.
        deb = New String() {"sois ", "sois ", "soit ", "soit ", "soyons ", "soyez ", "soient ", "soient "}


        pro = New String() {"que je " & Chr(9) & Chr(9), "que tu " & Chr(9) & Chr(9), "qu'il, on " & Chr(9) & Chr(9), "qu'elle " & Chr(9) & Chr(9), "que nous " & Chr(9), "que vous " & Chr(9), "qu'ils " & Chr(9) & Chr(9), "qu'elles " & Chr(9) & Chr(9)}
        pronp1 = New String() {"aie ", "aies ", "ait ", "ayons ", "ayez ", "aient "}
        terme = New String() {"que j' " & Chr(9) & Chr(9), "que tu " & Chr(9) & Chr(9), "qu'il, elle, on ", _
                              "que nous " & Chr(9), "que vous " & Chr(9), "qu'ils, elles " & Chr(9)}


        ch = ""

        If (derniereL <> "*") Then
            For i = 0 To 5
                ch = ch + terme(i) & Chr(9) & pronp1(i) & participe.Text & Chr(13) + Chr(10)
            Next

        Else
            For i = 0 To 2
                ch = ch + pro(i) & Chr(9) & deb(i) & participe.Text & Chr(13) + Chr(10)
            Next
            ' The feminine singular row adds e. The rows that follow add s for nous, vous and ils,
            ' and es for elles, e.g. "qu'elles soient mangées".
            ch = ch + pro(3) & Chr(9) & deb(3) & participe.Text & "e" & Chr(13) + Chr(10)
            For i = 4 To 6
                ch = ch + pro(i) & Chr(9) & deb(i) & participe.Text & "s" & Chr(13) + Chr(10)
            Next

            ch = ch + pro(7) & Chr(9) & deb(7) & participe.Text & "es" & Chr(13) + Chr(10)
        End If

        Conjugaison.Text = ch

        ' Each InStr starts one past the previous match, so repeated forms such as the two "soit "
        ' rows land on successive lines instead of the first line twice. i1 - 1 turns the 1-based
        ' hit into a 0-based selection start, and the auxiliary's own length (trailing space
        ' included) is coloured.
        i1 = 1
        If (derniereL <> "*") Then

            For i = 0 To 5
                i1 = InStr(i1 + 1, Conjugaison.Text, pronp1(i))
                i2 = pronp1(i).Length
                Conjugaison.Select(i1 - 1, i2)
                Conjugaison.SelectionColor = Color.Blue
            Next
        Else
            For i = 0 To 7
                i1 = InStr(i1 + 1, Conjugaison.Text, deb(i))
                i2 = deb(i).Length
                Conjugaison.Select(i1 - 1, i2)
                Conjugaison.SelectionColor = Color.Blue
            Next
        End If
    End Sub

    ''' <summary>
    ''' Pluperfect subjunctive. It has the same layout, agreement and blue colouring as Passe_Click,
    ''' with eusse forms for avoir and fusse forms for être.
    ''' </summary>
    Private Sub PlusParfait_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PlusParfait.Click
        Dim terme, deb, pro As String()
        Dim i, i1, i2 As Integer
        Dim ch As String
        Dim pronp1 As String()

        deb = New String() {"fusse ", "fusses ", "fût ", "fût ", "fussions ", "fussiez ", "fussent ", "fussent "}


        pro = New String() {"que je " & Chr(9) & Chr(9), "que tu " & Chr(9) & Chr(9), "qu'il, on " & Chr(9) & Chr(9), "qu'elle " & Chr(9) & Chr(9), "que nous " & Chr(9), "que vous " & Chr(9), "qu'ils " & Chr(9) & Chr(9), "qu'elles " & Chr(9) & Chr(9)}
        pronp1 = New String() {"eusse ", "eusses ", "eût ", "eussions ", "eussiez ", "eussent "}
        terme = New String() {"que j' " & Chr(9) & Chr(9), "que tu " & Chr(9) & Chr(9), "qu'il, elle, on ", _
                              "que nous " & Chr(9), "que vous " & Chr(9), "qu'ils, elles " & Chr(9)}


        ch = ""

        If (derniereL <> "*") Then
            For i = 0 To 5
                ch = ch + terme(i) & Chr(9) & pronp1(i) & participe.Text & Chr(13) + Chr(10)
            Next

        Else
            For i = 0 To 2
                ch = ch + pro(i) & Chr(9) & deb(i) & participe.Text & Chr(13) + Chr(10)
            Next
            ch = ch + pro(3) & Chr(9) & deb(3) & participe.Text & "e" & Chr(13) + Chr(10)
            For i = 4 To 6
                ch = ch + pro(i) & Chr(9) & deb(i) & participe.Text & "s" & Chr(13) + Chr(10)
            Next

            ch = ch + pro(7) & Chr(9) & deb(7) & participe.Text & "es" & Chr(13) + Chr(10)
        End If

        Conjugaison.Text = ch

        i1 = 1
        If (derniereL <> "*") Then

            For i = 0 To 5
                i1 = InStr(i1 + 1, Conjugaison.Text, pronp1(i))
                i2 = pronp1(i).Length
                Conjugaison.Select(i1 - 1, i2)
                Conjugaison.SelectionColor = Color.Blue
            Next
        Else
            For i = 0 To 7
                i1 = InStr(i1 + 1, Conjugaison.Text, deb(i))
                i2 = deb(i).Length
                Conjugaison.Select(i1 - 1, i2)
                Conjugaison.SelectionColor = Color.Blue
            Next
        End If
    End Sub

    ''' <summary>
    ''' Present conditional. The erais endings go on the unchanged radical and are padded to seven
    ''' characters to fit Select(i - 8, 7). Since there is no "que", the elided pronoun is "j' ".
    ''' </summary>
    Private Sub presentC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles presentC.Click
        Dim i As Integer
        Dim i2 As String
        Dim pro As String()
        Dim term() As String = New String() {"erais  ", "erais  ", "erait  ", "erions ", "eriez  ", "eraient"}
        pro = New String() {"je " & Chr(9) & Chr(9), "tu " & Chr(9) & Chr(9), "il, elle, on ", _
                          "nous " & Chr(9), "vous " & Chr(9), "ils, elles " & Chr(9), "j' " & Chr(9) & Chr(9)}

        i2 = ""


        For i = 0 To 5
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And i = 0 Then
                i2 = i2 & pro(6) & Chr(9) & radical.Text & term(i) & Chr(13) + Chr(10)
            Else
                i2 = i2 & pro(i) & Chr(9) & radical.Text & term(i) & Chr(13) + Chr(10)
            End If
        Next

        Conjugaison.Text = i2

        ' Mise en rouge des terminaisons

        i = 1
        Do Until i = 0
            i = InStr(i + 1, Conjugaison.Text, Chr(10))
            If i = 0 Then Exit Do
            Conjugaison.Select(i - 8, 7)
            Conjugaison.SelectionColor = Color.Red
        Loop

    End Sub


    ''' <summary>
    ''' Past conditional with aurais or serais plus the participle. The pronouns carry no "que", so
    ''' their tab counts differ from those of the subjunctive tables.
    ''' </summary>
    Private Sub PasseC1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseC1.Click
        Dim terme, deb, pro As String()
        Dim i, i1, i2 As Integer
        Dim ch As String
        Dim pronp1 As String()

        deb = New String() {"serais ", "serais ", "serait ", "serait ", "serions ", "seriez ", "seraient ", "seraient "}

        pro = New String() {"je " & Chr(9) & Chr(9), "tu " & Chr(9) & Chr(9), "il, on " & Chr(9), "elle " & Chr(9) & Chr(9), "nous " & Chr(9), "vous " & Chr(9), "ils " & Chr(9) & Chr(9), "elles " & Chr(9)}
        pronp1 = New String() {"aurais ", "aurais ", "aurait ", "aurions ", "auriez ", "auraient "}
        terme = New String() {"j' " & Chr(9) & Chr(9), "tu " & Chr(9) & Chr(9), "il, elle, on ", _
                              "nous " & Chr(9), "vous " & Chr(9), "ils, elles " & Chr(9)}


        ch = ""

        If (derniereL <> "*") Then
            For i = 0 To 5
                ch = ch + terme(i) & Chr(9) & pronp1(i) & participe.Text & Chr(13) + Chr(10)
            Next

        Else
            For i = 0 To 2
                ch = ch + pro(i) & Chr(9) & deb(i) & participe.Text & Chr(13) + Chr(10)
            Next
            ch = ch + pro(3) & Chr(9) & deb(3) & participe.Text & "e" & Chr(13) + Chr(10)
            For i = 4 To 6
                ch = ch + pro(i) & Chr(9) & deb(i) & participe.Text & "s" & Chr(13) + Chr(10)
            Next

            ch = ch + pro(7) & Chr(9) & deb(7) & participe.Text & "es" & Chr(13) + Chr(10)
        End If

        Conjugaison.Text = ch

        i1 = 1
        If (derniereL <> "*") Then

            For i = 0 To 5
                i1 = InStr(i1 + 1, Conjugaison.Text, pronp1(i))
                i2 = pronp1(i).Length
                Conjugaison.Select(i1 - 1, i2)
                Conjugaison.SelectionColor = Color.Blue
            Next
        Else
            For i = 0 To 7
                i1 = InStr(i1 + 1, Conjugaison.Text, deb(i))
                i2 = deb(i).Length
                Conjugaison.Select(i1 - 1, i2)
                Conjugaison.SelectionColor = Color.Blue
            Next
        End If
    End Sub

    ''' <summary>
    ''' Second form of the past conditional. It uses the same eusse and fusse auxiliaries as
    ''' PlusParfait_Click, but with pronouns that carry no "que".
    ''' </summary>
    Private Sub PasseC2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseC2.Click
        Dim terme, deb, pro As String()
        Dim i, i1, i2 As Integer
        Dim ch As String
        Dim pronp1 As String()

        deb = New String() {"fusse ", "fusses ", "fût ", "fût ", "fussions ", "fussiez ", "fussent ", "fussent "}


        pro = New String() {"je " & Chr(9) & Chr(9), "tu " & Chr(9) & Chr(9), "il, on " & Chr(9), "elle " & Chr(9) & Chr(9), "nous " & Chr(9), "vous " & Chr(9), "ils " & Chr(9) & Chr(9), "elles " & Chr(9)}
        pronp1 = New String() {"eusse ", "eusses ", "eût ", "eussions ", "eussiez ", "eussent "}
        terme = New String() {"j' " & Chr(9) & Chr(9), "tu " & Chr(9) & Chr(9), "il, elle, on ", _
                              "nous " & Chr(9), "vous " & Chr(9), "ils, elles " & Chr(9)}


        ch = ""

        If (derniereL <> "*") Then
            For i = 0 To 5
                ch = ch + terme(i) & Chr(9) & pronp1(i) & participe.Text & Chr(13) + Chr(10)
            Next

        Else
            For i = 0 To 2
                ch = ch + pro(i) & Chr(9) & deb(i) & participe.Text & Chr(13) + Chr(10)
            Next
            ch = ch + pro(3) & Chr(9) & deb(3) & participe.Text & "e" & Chr(13) + Chr(10)
            For i = 4 To 6
                ch = ch + pro(i) & Chr(9) & deb(i) & participe.Text & "s" & Chr(13) + Chr(10)
            Next

            ch = ch + pro(7) & Chr(9) & deb(7) & participe.Text & "es" & Chr(13) + Chr(10)
        End If

        Conjugaison.Text = ch

        i1 = 1

        If (derniereL <> "*") Then

            For i = 0 To 5
                i1 = InStr(i1 + 1, Conjugaison.Text, pronp1(i))
                i2 = pronp1(i).Length
                Conjugaison.Select(i1 - 1, i2)
                Conjugaison.SelectionColor = Color.Blue
            Next
        Else
            For i = 0 To 7
                i1 = InStr(i1 + 1, Conjugaison.Text, deb(i))
                i2 = deb(i).Length
                Conjugaison.Select(i1 - 1, i2)
                Conjugaison.SelectionColor = Color.Blue
            Next
        End If
    End Sub

    ''' <summary>
    ''' Derives every shared field from the chosen entry. The entry is trimmed of spaces and kept in
    ''' AconjuguerG1, which the Activated handler reads back. An empty entry, or an infinitive
    ''' shorter than two characters, makes Substring throw.
    ''' </summary>
    Private Sub Verbes_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Verbes.SelectedIndexChanged
        Dim verbe, aConjuguer As String
        Dim trimChar() As Char = {" "}
        Dim i As Integer

        verbe = Verbes.SelectedItem.ToString

        aConjuguer = verbe.Trim(trimChar)
        AconjuguerG1 = aConjuguer
        ' For "protéger*" this gives derniereL "*" and infinitif "protéger", then radical "protég"
        ' and participe "protégé".
        derniereL = aConjuguer.Substring(Len(aConjuguer) - 1, 1)

        If (derniereL = "*") Then
            infinitif.Text = aConjuguer.Substring(0, Len(aConjuguer) - 1)
        Else
            infinitif.Text = aConjuguer
        End If

        radical.Text = infinitif.Text.Substring(0, Len(infinitif.Text) - 2)
        participe.Text = radical.Text & "é"
        premiereL = infinitif.Text.Substring(0, 1)

        ' LastIndexOf finds the last é. If it has one or two letters after it, that é alone
        ' becomes è. For example, in "célébr" (length 6) it is at 3, which equals 6 - 3, so radi1
        ' is "célèbr".
        i = radical.Text.LastIndexOf("é")
        If (i = radical.Text.Length - 2 Or i = radical.Text.Length - 3) Then
            radi1 = radical.Text.Substring(0, i) & "è" & radical.Text.Substring(i + 1)
        Else
            radi1 = radical.Text
        End If

    End Sub

    ''' <summary>
    ''' Repeats the derivation of Verbes_SelectedIndexChanged from AconjuguerG1 each time the form
    ''' becomes active, so the buttons work without a new selection here. The two copies must be
    ''' changed together.
    ''' </summary>
    Private Sub PremierGroupeGerS_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        Dim verbe As String
        Dim i As Integer

        verbe = AconjuguerG1

        derniereL = verbe.Substring(Len(verbe) - 1, 1)

        If (derniereL = "*") Then
            infinitif.Text = verbe.Substring(0, Len(AconjuguerG1) - 1)
        Else
            infinitif.Text = verbe
        End If

        radical.Text = infinitif.Text.Substring(0, Len(infinitif.Text) - 2)
        participe.Text = radical.Text & "é"
        premiereL = infinitif.Text.Substring(0, 1)

        i = radical.Text.LastIndexOf("é")
        If (i = radical.Text.Length - 2 Or i = radical.Text.Length - 3) Then
            radi1 = radical.Text.Substring(0, i) & "è" & radical.Text.Substring(i + 1)
        Else
            radi1 = radical.Text
        End If

    End Sub

    ''' <summary>
    ''' Closes PremierGroupeGer as well as this form.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        PremierGroupeGer.Close()
        Me.Close()
    End Sub
End Class
