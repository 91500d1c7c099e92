''' <summary>
''' Builds the subjunctive and conditional conjugations of a French verb of the "peindre" kind,
''' shows them in the Conjugaison rich text box, and colours the part of each line that changes. The
''' infinitive comes either from the Verbes list or from the shared Aconjuguer value when the form
''' is activated. Both paths set radical, participe and premiereL, and every tense button reads
''' those values. Simple tenses add a padded ending to the radical and colour it red by counting
''' back from each line feed. Compound tenses put an auxiliary before the participle and colour the
''' auxiliary blue by searching for it.
''' </summary>
Public Class TroisiemePeindreS
    ''' <summary>
    ''' First character of the infinitive. If it is one of the listed vowels, the first-person row
    ''' uses the elided pronoun at index 6 ("que j'" or "j'") instead of "que je" or "je".
    ''' </summary>
    Dim premiereL As String
    Private Sub present_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles present.Click
        Dim compt As Integer
        ' Each ending is padded with spaces to six characters, so the highlight loop below can
        ' select a fixed-length span just before each line break.
        Dim terminaisonpresent() As String = {"gne   ", "gnes  ", "gne   ", "gnions", "gniez ", "gnent "}
        Dim presentpronom() As String = {"que je 		", "que tu 		", "qu'il, elle, on ", "que nous 	", "que vous 	", "qu'ils, elles 	", "que j' 		"}
        Dim conjugaisonpresent As String = ""
        For compt = 0 To 5
            ' Elision applies only to the first row (compt = 0); the other persons always take
            ' their own pronoun.
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And compt = 0 Then
                conjugaisonpresent = conjugaisonpresent & presentpronom(6) & vbTab & radical.Text & terminaisonpresent(compt) & vbCrLf
            Else
                conjugaisonpresent = conjugaisonpresent & presentpronom(compt) & vbTab & radical.Text & terminaisonpresent(compt) & vbCrLf
            End If

        Next
        Conjugaison.Text = conjugaisonpresent
        Dim debut As Integer = 1
        While debut <> 0
            ' The search starts one past the previous line feed, so each pass finds the next line
            ' break; InStr returns 0 after the last one, which ends the loop.
            debut = InStr(debut + 1, Conjugaison.Text, Chr(10))
            If debut = 0 Then
                Exit While
            End If
            ' Each line in the control's text ends with a single line feed. If that feed is at
            ' 1-based position p, the six-character ending covers 1-based p-6 to p-1, which is
            ' 0-based start p-7.
            Conjugaison.Select(debut - 7, 6)
            Conjugaison.SelectionColor = System.Drawing.Color.Red
        End While
    End Sub

    Private Sub imparfait_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imparfait.Click
        Dim compt As Integer
        ' These endings are padded to nine characters ("gnissions" fills it), which is why the
        ' highlight below uses Select(debut - 10, 9).
        Dim terminaisonpresent() As String = {"gnisse   ", "gnisses  ", "gnît     ", "gnissions", "gnissiez ", "gnissent "}
        Dim presentpronom() As String = {"que je 		", "que tu 		", "qu'il, elle, on ", "que nous 	", "que vous 	", "qu'ils, elles 	", "que j' 		"}
        Dim conjugaisonpresent As String = ""
        For compt = 0 To 5
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And compt = 0 Then
                conjugaisonpresent = conjugaisonpresent & presentpronom(6) & vbTab & radical.Text & terminaisonpresent(compt) & vbCrLf
            Else
                conjugaisonpresent = conjugaisonpresent & presentpronom(compt) & vbTab & radical.Text & terminaisonpresent(compt) & vbCrLf
            End If

        Next
        Conjugaison.Text = conjugaisonpresent
        Dim debut As Integer = 1
        While debut <> 0
            debut = InStr(debut + 1, Conjugaison.Text, Chr(10))
            If debut = 0 Then
                Exit While
            End If
            Conjugaison.Select(debut - 10, 9)
            Conjugaison.SelectionColor = System.Drawing.Color.Red
        End While

    End Sub

    Private Sub Passe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Passe.Click
        Dim debutmotconj As Integer
        Dim longmotconj As Integer
        Dim compt As Integer
        ' Every auxiliary here begins with a vowel, so the pronoun list starts with "que j'" and
        ' no elision test is needed.
        Dim terminaisonpasse() As String = {"aie ", "aies ", "ait ", "ayons ", "ayez ", "aient "}
        Dim presentpronom() As String = {"que j' 		", "que tu 		", "qu'il, elle, on ", "que nous 	", "que vous 	", "qu'ils, elles 	"}
        Dim conjugaisonpasse As String = ""
        For compt = 0 To 5
            conjugaisonpasse = conjugaisonpasse & presentpronom(compt) & vbTab & terminaisonpasse(compt) & participe.Text & vbCrLf

        Next
        Conjugaison.Text = conjugaisonpasse
        debutmotconj = 1
        For compt = 0 To 5
            ' The search resumes one past the previous match, so the auxiliaries are found in row
            ' order. InStr is 1-based, hence the -1 when converting to the Select start.
            debutmotconj = InStr(debutmotconj + 1, Conjugaison.Text, terminaisonpasse(compt))
            longmotconj = terminaisonpasse(compt).Length
            Conjugaison.Select(debutmotconj - 1, longmotconj)
            Conjugaison.SelectionColor = System.Drawing.Color.Blue
        Next
    End Sub

    Private Sub PlusParfait_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PlusParfait.Click
        Dim debutmotconj As Integer
        Dim longmotconj As Integer
        Dim compt As Integer
        ' These are pluperfect subjunctive auxiliaries; the build and highlight steps are the same
        ' as in Passe_Click.
        Dim terminaisonpasse() As String = {"eusse ", "eusses ", "eût ", "eussions ", "eussiez ", "eussent "}
        Dim presentpronom() As String = {"que j' 		", "que tu 		", "qu'il, elle, on ", "que nous 	", "que vous 	", "qu'ils, elles 	"}
        Dim conjugaisonpasse As String = ""
        For compt = 0 To 5
            conjugaisonpasse = conjugaisonpasse & presentpronom(compt) & vbTab & terminaisonpasse(compt) & participe.Text & vbCrLf

        Next
        Conjugaison.Text = conjugaisonpasse
        debutmotconj = 1
        For compt = 0 To 5
            debutmotconj = InStr(debutmotconj + 1, Conjugaison.Text, terminaisonpasse(compt))
            longmotconj = terminaisonpasse(compt).Length
            Conjugaison.Select(debutmotconj - 1, longmotconj)
            Conjugaison.SelectionColor = System.Drawing.Color.Blue
        Next
    End Sub

    Private Sub presentC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles presentC.Click
        Dim compt As Integer
        ' These endings are padded to eight characters; "ndraient" fills that width exactly, so
        ' the highlight uses Select(debut - 9, 8).
        Dim terminaisonpresent() As String = {"ndrais  ", "ndrais  ", "ndrait  ", "ndrions ", "ndriez  ", "ndraient"}
        Dim presentpronom() As String = {"je 		", "tu 		", "il, elle, on ", "nous 	", "vous 	", "ils, elles 	", "j' 		"}
        Dim conjugaisonpresent As String = ""
        For compt = 0 To 5
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And compt = 0 Then
                conjugaisonpresent = conjugaisonpresent & presentpronom(6) & vbTab & radical.Text & terminaisonpresent(compt) & vbCrLf
            Else
                conjugaisonpresent = conjugaisonpresent & presentpronom(compt) & vbTab & radical.Text & terminaisonpresent(compt) & vbCrLf
            End If

        Next
        Conjugaison.Text = conjugaisonpresent
        Dim debut As Integer = 1
        While debut <> 0
            debut = InStr(debut + 1, Conjugaison.Text, Chr(10))
            If debut = 0 Then
                Exit While
            End If
            Conjugaison.Select(debut - 9, 8)
            Conjugaison.SelectionColor = System.Drawing.Color.Red
        End While
    End Sub

    Private Sub PasseC1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseC1.Click
        Dim debutmotconj As Integer
        Dim longmotconj As Integer
        Dim compt As Integer
        ' The first two auxiliaries are the same string. Because each search starts after the
        ' previous hit, the second "aurais " is still found on row two and not matched again on
        ' row one.
        Dim terminaisonpasse() As String = {"aurais ", "aurais ", "aurait ", "aurions ", "auriez ", "auraient "}
        Dim presentpronom() As String = {"j' 		", "tu 		", "il, elle, on ", "nous 	", "vous 	", "ils, elles 	"}
        Dim conjugaisonpasse As String = ""
        For compt = 0 To 5
            conjugaisonpasse = conjugaisonpasse & presentpronom(compt) & vbTab & terminaisonpasse(compt) & participe.Text & vbCrLf

        Next
        Conjugaison.Text = conjugaisonpasse
        debutmotconj = 1
        For compt = 0 To 5
            debutmotconj = InStr(debutmotconj + 1, Conjugaison.Text, terminaisonpasse(compt))
            longmotconj = terminaisonpasse(compt).Length
            Conjugaison.Select(debutmotconj - 1, longmotconj)
            Conjugaison.SelectionColor = System.Drawing.Color.Blue
        Next
    End Sub

    Private Sub PasseC2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseC2.Click
        Dim debutmotconj As Integer
        Dim longmotconj As Integer
        Dim compt As Integer
        ' These are the same auxiliaries as PlusParfait_Click, but the pronouns have no "que",
        ' giving the second form of the past conditional.
        Dim terminaisonpasse() As String = {"eusse ", "eusses ", "eût ", "eussions ", "eussiez ", "eussent "}
        Dim presentpronom() As String = {"j' 		", "tu 		", "il, elle, on ", "nous 	", "vous 	", "ils, elles 	"}
        Dim conjugaisonpasse As String = ""
        For compt = 0 To 5
            conjugaisonpasse = conjugaisonpasse & presentpronom(compt) & vbTab & terminaisonpasse(compt) & participe.Text & vbCrLf

        Next
        Conjugaison.Text = conjugaisonpasse
        debutmotconj = 1
        For compt = 0 To 5
            debutmotconj = InStr(debutmotconj + 1, Conjugaison.Text, terminaisonpasse(compt))
            longmotconj = terminaisonpasse(compt).Length
            Conjugaison.Select(debutmotconj - 1, longmotconj)
            Conjugaison.SelectionColor = System.Drawing.Color.Blue
        Next
    End Sub

    Private Sub Verbes_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Verbes.SelectedIndexChanged
        infinitif.Text = Verbes.SelectedItem.ToString
        ' Writing the choice back to Aconjuguer means the Activated handler reloads this same verb
        ' instead of an older one.
        Aconjuguer = infinitif.Text
        ' Drops the last four characters, so "peindre" (7 characters) gives "pei". That yields
        ' present subjunctive "peigne" and participle "peint". An infinitive shorter than four
        ' characters makes Substring throw.
        radical.Text = infinitif.Text.Substring(0, Len(infinitif.Text) - 4)
        participe.Text = radical.Text & "nt"
        premiereL = infinitif.Text.Substring(0, 1)
    End Sub

    Private Sub TroisiemePeindreS_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' Runs every time the form gains focus. It reloads the verb from Aconjuguer and recomputes
        ' the same derived fields as the list handler, so the tense buttons always see a
        ' consistent radical, participle and first letter.
        infinitif.Text = Aconjuguer
        radical.Text = infinitif.Text.Substring(0, Len(infinitif.Text) - 4)
        participe.Text = radical.Text & "nt"
        premiereL = infinitif.Text.Substring(0, 1)
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Closes the TroisiemePeindre form as well as this one.
        TroisiemePeindre.Close()
        Me.Close()
    End Sub
End Class
