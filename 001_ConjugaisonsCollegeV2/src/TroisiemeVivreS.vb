''' <summary>
''' Builds conjugation tables for verbs like vivre, whose infinitive loses its last four letters to
''' give the radical, and shows them in Conjugaison with the endings colored. Choosing a verb in
''' Verbes, or reactivating the form, fills infinitif, radical, participe and premiereL from the
''' shared Aconjuguer value. Every tense button reads those controls, so one of these handlers must
''' run first. Simple tenses join pronoun, radical and an ending padded to a fixed width, then color
''' that many characters before each line feed red. Compound tenses join pronoun, auxiliary and
''' participle, then find each auxiliary in turn and color it blue.
''' </summary>
Public Class TroisiemeVivreS
    ''' <summary>
    ''' First letter of the infinitive. When it is a, e, i, o, u or é, the first row uses the elided
    ''' pronoun at index 6 instead of index 0.
    ''' </summary>
    Dim premiereL As String
    Private Sub present_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles present.Click
        Dim i As Integer
        Dim CT As String
        ' Each ending is padded to six characters so the coloring loop can select a fixed width.
        ' With radical "v" the rows read "vive", "vivions" and so on.
        Dim term() As String = {"ive   ", "ives  ", "ive   ", "ivions", "iviez ", "ivent "}
        Dim pronoms() As String = {"que je 		", "que tu 		", "qu'il, elle, on ", "que nous 	", "que vous 	", "qu'ils, elles 	", "que j' 		"}
        CT = ""

        For i = 0 To 5
            ' Only the je row can be elided, so the vowel test is combined with i = 0.
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And i = 0 Then
                CT = CT + pronoms(6) + vbTab + radical.Text + term(i) + vbCrLf
            Else
                CT = CT + pronoms(i) + vbTab + radical.Text + term(i) + vbCrLf
            End If
        Next i
        Conjugaison.Text = CT
        i = 1
        While i <> 0
            ' InStr is 1-based, so the line feed sits at 0-based index i-1, and Select(i-7, 6)
            ' covers the six characters just before it, which is the padded ending. Searching from
            ' i+1 moves past the line feed just found, and a 0 result ends the loop after the last
            ' row.
            i = InStr(i + 1, Conjugaison.Text, Chr(10))
            If i = 0 Then Exit While
            Conjugaison.Select(i - 7, 6)
            Conjugaison.SelectionColor = Color.Red
        End While
    End Sub

    Private Sub imparfait_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imparfait.Click
        ' Endings are padded to nine characters to match Select(i-10, 9) below; with radical "v"
        ' the first row reads "vécusse".
        Dim term() As String = {"écusse   ", "écusses  ", "écût     ", "écussions", "écussiez ", "écussent "}
        Dim pronoms() As String = {"que je 		", "que tu 		", "qu'il, elle, on ", "que nous 	", "que vous 	", "qu'ils, elles 	", "que j' 		"}
        Dim imparfait As String = ""
        Dim i As Integer
        For i = 0 To 5
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And i = 0 Then
                imparfait = imparfait + pronoms(6) + vbTab + radical.Text + term(i) + vbCrLf
            Else
                imparfait = imparfait + pronoms(i) + vbTab + radical.Text + term(i) + vbCrLf
            End If
        Next i
        Conjugaison.Text = imparfait
        i = 1
        While i <> 0
            i = InStr(i + 1, Conjugaison.Text, Chr(10))
            If i = 0 Then Exit While
            Conjugaison.Select(i - 10, 9)
            Conjugaison.SelectionColor = Color.Red
        End While
    End Sub

    Private Sub Passe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Passe.Click
        Dim term() As String = {"aie ", "aies ", "ait ", "ayons ", "ayez ", "aient "}
        ' No vowel test is needed because every auxiliary form starts with a vowel, so the first
        ' pronoun is always the elided one.
        Dim pronoms() As String = {"que j' 		", "que tu 		", "qu'il, elle, on ", "que nous 	", "que vous 	", "qu'ils, elles 	"}
        Dim i As Integer
        Dim passe As String = ""
        For i = 0 To 5
            passe = passe + pronoms(i) + vbTab + term(i) + participe.Text + vbCrLf
        Next i
        Conjugaison.Text = passe
        Dim j As Integer
        Dim k As Integer
        i = 1
        For k = 0 To 5

            ' Each search resumes after the previous match, so the k-th auxiliary is found in the
            ' k-th row. The InStr position is 1-based, hence i-1, and the selected length includes
            ' the trailing space.
            i = InStr(i + 1, Conjugaison.Text, term(k))
            j = term(k).Length
            Conjugaison.Select(i - 1, j)
            Conjugaison.SelectionColor = Color.Blue

        Next k
    End Sub

    Private Sub PlusParfait_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PlusParfait.Click
        Dim term() As String = {"eusse ", "eusses ", "eût ", "eussions ", "eussiez ", "eussent "}
        Dim pronoms() As String = {"que j' 		", "que tu 		", "qu'il, elle, on ", "que nous 	", "que vous 	", "qu'ils, elles 	"}
        Dim i As Integer
        Dim plusparfait As String = ""
        For i = 0 To 5
            plusparfait = plusparfait + pronoms(i) + vbTab + term(i) + participe.Text + vbCrLf
        Next i
        Conjugaison.Text = plusparfait
        Dim j As Integer
        Dim k As Integer
        i = 1
        For k = 0 To 5

            i = InStr(i + 1, Conjugaison.Text, term(k))
            j = term(k).Length
            Conjugaison.Select(i - 1, j)
            Conjugaison.SelectionColor = Color.Blue

        Next k
    End Sub

    Private Sub presentC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles presentC.Click
        Dim i As Integer
        Dim CT As String
        ' Padded to eight characters to match Select(i-9, 8); je and tu share the same ending.
        Dim term() As String = {"ivrais  ", "ivrais  ", "ivrait  ", "ivrions ", "ivriez  ", "ivraient"}
        Dim pronoms() As String = {"je 		", "tu 		", "il, elle, on ", "nous 	", "vous 	", "ils, elles 	", "j' 		"}
        CT = ""

        For i = 0 To 5
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And i = 0 Then
                CT = CT + pronoms(6) + vbTab + radical.Text + term(i) + vbCrLf
            Else
                CT = CT + pronoms(i) + vbTab + radical.Text + term(i) + vbCrLf
            End If
        Next i
        Conjugaison.Text = CT
        i = 1
        While i <> 0
            i = InStr(i + 1, Conjugaison.Text, Chr(10))
            If i = 0 Then Exit While
            Conjugaison.Select(i - 9, 8)
            Conjugaison.SelectionColor = Color.Red
        End While
    End Sub

    Private Sub PasseC1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseC1.Click
        ' The two "aurais " rows are identical, which is why the search below must resume after
        ' each match rather than restart from the top.
        Dim term() As String = {"aurais ", "aurais ", "aurait ", "aurions ", "auriez ", "auraient "}
        Dim pronoms() As String = {"j' 		", "tu 		", "il, elle, on ", "nous 	", "vous 	", "ils, elles 	"}
        Dim i As Integer
        Dim passe As String = ""
        For i = 0 To 5
            passe = passe + pronoms(i) + vbTab + term(i) + participe.Text + vbCrLf
        Next i
        Conjugaison.Text = passe
        Dim j As Integer
        Dim k As Integer
        i = 1
        For k = 0 To 5

            i = InStr(i + 1, Conjugaison.Text, term(k))
            j = term(k).Length
            Conjugaison.Select(i - 1, j)
            Conjugaison.SelectionColor = Color.Blue

        Next k
    End Sub

    Private Sub PasseC2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseC2.Click
        ' Uses the same auxiliary forms as PlusParfait_Click, with pronouns that lack "que".
        Dim term() As String = {"eusse ", "eusses ", "eût ", "eussions ", "eussiez ", "eussent "}
        Dim pronoms() As String = {"j' 		", "tu 		", "il, elle, on ", "nous 	", "vous 	", "ils, elles 	"}
        Dim i As Integer
        Dim passe As String = ""
        For i = 0 To 5
            passe = passe + pronoms(i) + vbTab + term(i) + participe.Text + vbCrLf
        Next i
        Conjugaison.Text = passe
        Dim j As Integer
        Dim k As Integer
        i = 1
        For k = 0 To 5

            i = InStr(i + 1, Conjugaison.Text, term(k))
            j = term(k).Length
            Conjugaison.Select(i - 1, j)
            Conjugaison.SelectionColor = Color.Blue

        Next k
    End Sub

    Private Sub Verbes_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Verbes.SelectedIndexChanged
        infinitif.Text = Verbes.SelectedItem.ToString()
        Aconjuguer = infinitif.Text
        ' Drops the last four characters of the infinitive. For "survivre" this gives radical
        ' "surv", participle "survécu" and premiereL "s". Storing Aconjuguer lets the Activated
        ' handler rebuild the same fields later.
        radical.Text = infinitif.Text.Substring(0, Len(infinitif.Text) - 4)
        participe.Text = radical.Text + "écu"
        premiereL = infinitif.Text.Substring(0, 1)

    End Sub

    Private Sub TroisiemeVivreS_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        ' Rebuilds the fields from Aconjuguer each time the form gains focus, using the same
        ' derivation as the list handler.
        infinitif.Text = Aconjuguer
        radical.Text = infinitif.Text.Substring(0, Len(infinitif.Text) - 4)
        participe.Text = radical.Text + "écu"
        premiereL = infinitif.Text.Substring(0, 1)
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Closes the TroisiemeVivre form together with this one.
        TroisiemeVivre.Close()
        Me.Close()
    End Sub
End Class
