''' <summary>
''' Builds French conjugation tables for a verb chosen from a list and shows them in the Conjugaison
''' box, one subject per line, with the changing part colored. The verb handlers set the shared
''' state: infinitif, radical (infinitive minus its last three characters), participe (radical plus
''' "u") and premiereL. The tense buttons only read that state, and each click rebuilds the whole
''' text. Simple tenses append padded endings to radical and color them red by counting back from
''' each line break. Compound tenses put an auxiliary form before participe and color it blue by
''' searching for it.
''' </summary>
Public Class TroisiemeLireS
    ''' <summary>
    ''' First character of the infinitive. It is compared case-sensitively with a, e, i, o, u and é
    ''' to choose the elided first-person subject.
    ''' </summary>
    Dim premiereL As String
    Private Sub present_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles present.Click

        Dim compteur As Integer
        Dim i As Integer
        Dim X As String
        Dim sujets As String()
        Dim terminaisons As String()

        ' Each ending is padded with spaces to six characters, so the red selection below can use
        ' one fixed width for every line.
        terminaisons = New String(5) {"ise   ", "ises  ", "ise   ", "isions", "isiez ", "isent "}
        sujets = New String(6) {"que je 		", "que tu 		", "qu'il, elle, on ", "que nous 	", "que vous 	", "qu'ils, elles 	", "que j' 		"}
        X = ""


        For i = 0 To 5
            ' Only row 0 switches to the elided subject at index 6, and only for those lowercase
            ' vowels; an uppercase letter or h keeps "que je".
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And (i = 0) Then
                X = X & sujets(6) & vbTab & radical.Text & terminaisons(i) & vbCrLf
            Else
                X = X & sujets(i) & vbTab & radical.Text & terminaisons(i) & vbCrLf
            End If


        Next
        Conjugaison.Text = X


        ' compteur holds the 1-based position of the last line break found, and each search
        ' restarts just after it. InStr returns 0 once the sixth line is passed, which ends the
        ' loop.
        compteur = 1
        While compteur <> 0
            compteur = InStr(compteur + 1, Conjugaison.Text, vbLf)
            If compteur = 0 Then Exit While
            ' For a line break at 1-based position p, Select(p - 7, 6) takes the six characters
            ' just before it, which is the padded ending. For example, p = 20 colors indices 13 to
            ' 18. This assumes the control reads each line break back as a single LF.
            Conjugaison.Select(compteur - 7, 6)
            Conjugaison.SelectionColor = Color.Red
        End While

    End Sub

    Private Sub imparfait_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imparfait.Click

        Dim compteur As Integer
        Dim i As Integer
        Dim X As String
        Dim sujets As String()
        Dim terminaisons As String()

        ' These endings are padded to seven characters, so the selection below starts one
        ' character further back (-8) and takes seven.
        terminaisons = New String(5) {"usse   ", "usses  ", "ût     ", "ussions", "ussiez ", "ussent "}
        sujets = New String(6) {"que je 		", "que tu 		", "qu'il, elle, on ", "que nous 	", "que vous 	", "qu'ils, elles 	", "que j' 		"}
        X = ""

        For i = 0 To 5
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And (i = 0) Then
                X = X & sujets(6) & vbTab & radical.Text & terminaisons(i) & vbCrLf
            Else
                X = X & sujets(i) & vbTab & radical.Text & terminaisons(i) & vbCrLf
            End If


        Next
        Conjugaison.Text = X


        compteur = 1
        While compteur <> 0
            compteur = InStr(compteur + 1, Conjugaison.Text, vbLf)
            If compteur = 0 Then Exit While
            Conjugaison.Select(compteur - 8, 7)
            Conjugaison.SelectionColor = Color.Red
        End While

    End Sub
    Private Sub Passe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Passe.Click


        Dim X As String
        Dim max As Integer
        Dim maxi As Integer
        Dim compteur As Integer

        Dim sujets As String()
        Dim terminaisons As String()
        ' The auxiliary forms differ in length, so they are found by searching instead of by a
        ' fixed offset. The trailing space separates each form from participe.
        terminaisons = New String(5) {"aie ", "aies ", "ait ", "ayons ", "ayez ", "aient "}
        ' The first subject here is always the elided form, matching auxiliaries that all begin
        ' with "a".
        sujets = New String(5) {"que j' 		", "que tu 		", "qu'il, elle, on ", "que nous 	", "que vous 	", "qu'ils, elles 	"}

        X = ""

        For max = 0 To 5


            X = X & sujets(max) & vbTab & terminaisons(max) & participe.Text & vbCrLf

        Next
        Conjugaison.Text = X


        compteur = 1
        max = 0
        While max <= 5
            ' Each search starts just past the previous match, so the matches follow row order.
            ' InStr's 1-based result minus 1 gives the 0-based start that Select needs.
            compteur = InStr(compteur + 1, Conjugaison.Text, terminaisons(max), CompareMethod.Binary)
            maxi = terminaisons(max).Length
            Conjugaison.Select(compteur - 1, maxi)
            Conjugaison.SelectionColor = Color.Blue
            max = max + 1
        End While

    End Sub
    Private Sub PlusParfait_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PlusParfait.Click


        Dim X As String
        Dim max As Integer
        Dim maxi As Integer
        Dim compteur As Integer

        Dim sujets As String()
        Dim terminaisons As String()
        ' These forms range from four characters ("eût ") to nine ("eussions "), and each
        ' highlight uses its own length.
        terminaisons = New String(5) {"eusse ", "eusses ", "eût ", "eussions ", "eussiez ", "eussent "}
        sujets = New String(5) {"que j' 		", "que tu 		", "qu'il, elle, on ", "que nous 	", "que vous 	", "qu'ils, elles 	"}

        X = ""

        For max = 0 To 5


            X = X & sujets(max) & vbTab & terminaisons(max) & participe.Text & vbCrLf

        Next
        Conjugaison.Text = X


        compteur = 1
        max = 0
        While max <= 5
            compteur = InStr(compteur + 1, Conjugaison.Text, terminaisons(max), CompareMethod.Binary)
            maxi = terminaisons(max).Length
            Conjugaison.Select(compteur - 1, maxi)
            Conjugaison.SelectionColor = Color.Blue
            max = max + 1
        End While

    End Sub

    Private Sub presentC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles presentC.Click

        Dim compteur As Integer
        Dim i As Integer
        Dim X As String
        Dim sujets As String()
        Dim terminaisons As String()

        ' Every ending is padded to seven characters; "iraient" fills seven exactly. This width
        ' matches the -8 offset and length 7 used below.
        terminaisons = New String(5) {"irais  ", "irais  ", "irait  ", "irions ", "iriez  ", "iraient"}
        ' Without "que", the elided "j'" at index 6 still replaces "je" for verbs that start with
        ' a vowel.
        sujets = New String(6) {"je 		", "tu 		", "il, elle, on ", "nous 	", "vous 	", "ils, elles 	", "j' 		"}
        X = ""

        For i = 0 To 5
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And (i = 0) Then
                X = X & sujets(6) & vbTab & radical.Text & terminaisons(i) & vbCrLf
            Else
                X = X & sujets(i) & vbTab & radical.Text & terminaisons(i) & vbCrLf
            End If


        Next
        Conjugaison.Text = X


        compteur = 1
        While compteur <> 0
            compteur = InStr(compteur + 1, Conjugaison.Text, vbLf)
            If compteur = 0 Then Exit While
            Conjugaison.Select(compteur - 8, 7)
            Conjugaison.SelectionColor = Color.Red
        End While

    End Sub

    Private Sub PasseC1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseC1.Click
        Dim X As String
        Dim max As Integer
        Dim maxi As Integer
        Dim compteur As Integer

        Dim sujets As String()
        Dim terminaisons As String()
        ' The forms run from seven to nine characters, so the blue loop reads each length from the
        ' array.
        terminaisons = New String(5) {"aurais ", "aurais ", "aurait ", "aurions ", "auriez ", "auraient "}
        sujets = New String(5) {"j' 		", "tu 		", "il, elle, on ", "nous 	", "vous 	", "ils, elles 	"}

        X = ""

        For max = 0 To 5


            X = X & sujets(max) & vbTab & terminaisons(max) & participe.Text & vbCrLf

        Next
        Conjugaison.Text = X


        compteur = 1
        max = 0
        While max <= 5
            compteur = InStr(compteur + 1, Conjugaison.Text, terminaisons(max), CompareMethod.Binary)
            maxi = terminaisons(max).Length
            Conjugaison.Select(compteur - 1, maxi)
            Conjugaison.SelectionColor = Color.Blue
            max = max + 1
        End While
    End Sub

    Private Sub PasseC2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseC2.Click
        Dim X As String
        Dim max As Integer
        Dim maxi As Integer
        Dim compteur As Integer

        Dim sujets As String()
        Dim terminaisons As String()
        ' These are the same forms as in PlusParfait, but with subjects that lack "que".
        terminaisons = New String(5) {"eusse ", "eusses ", "eût ", "eussions ", "eussiez ", "eussent "}
        sujets = New String(5) {"j' 		", "tu 		", "il, elle, on ", "nous 	", "vous 	", "ils, elles 	"}

        X = ""

        For max = 0 To 5


            X = X & sujets(max) & vbTab & terminaisons(max) & participe.Text & vbCrLf

        Next
        Conjugaison.Text = X


        compteur = 1
        max = 0
        While max <= 5
            compteur = InStr(compteur + 1, Conjugaison.Text, terminaisons(max), CompareMethod.Binary)
            maxi = terminaisons(max).Length
            Conjugaison.Select(compteur - 1, maxi)
            Conjugaison.SelectionColor = Color.Blue
            max = max + 1
        End While
    End Sub

    Private Sub Verbes_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Verbes.SelectedIndexChanged
        infinitif.Text = Verbes.SelectedItem.ToString
        ' Writing the verb back to Aconjuguer lets the Activated handler restore it when the form
        ' regains focus.
        Aconjuguer = infinitif.Text
        ' Dropping the last three characters turns "lire" into radical "l" and participe "lu". An
        ' entry shorter than three characters makes Substring throw.
        radical.Text = infinitif.Text.Substring(0, Len(infinitif.Text) - 3)
        participe.Text = radical.Text + "u"
        premiereL = infinitif.Text.Substring(0, 1)
    End Sub

    Private Sub TroisiemeLireS_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated

        ' Each activation reloads the verb from Aconjuguer and recomputes the same derived values
        ' as the list handler.
        infinitif.Text = Aconjuguer
        radical.Text = infinitif.Text.Substring(0, Len(infinitif.Text) - 3)
        participe.Text = radical.Text + "u"
        premiereL = infinitif.Text.Substring(0, 1)
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' TroisiemeLire is closed before this form, so one button closes both windows.
        TroisiemeLire.Close()
        Me.Close()
    End Sub

    
End Class
