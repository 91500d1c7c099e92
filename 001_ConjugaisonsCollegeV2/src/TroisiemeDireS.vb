''' <summary>
''' Conjugates a verb chosen in the Verbes list, or carried in Aconjuguer, into the subjunctive and
''' conditional, and writes the six persons, one per line, into Conjugaison.
''' Verbes_SelectedIndexChanged and the Activated handler both derive radical, participe and
''' premiereL from the infinitive, and every tense button reads that state, so one of them must run
''' before a tense is shown. Simple tenses join the radical to a padded ending and color the ending
''' red. Compound tenses put an auxiliary before participe and color the auxiliary blue.
''' </summary>
Public Class TroisiemeDireS

#Region "Subjonctif"
    Private Sub present_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles present.Click
        ' Every ending is padded to six characters so that each line ends with a fixed-width
        ' block, which the coloring loop below depends on.
        Dim terminaisonsVerbes() As String = {"ise   ", "ises  ", "ise   ", "isions", "isiez ", "isent "}
        Dim pronoms() As String = {"que je 		", "que tu 		", "qu'il, elle, on ", "que nous 	", "que vous 	", "qu'ils, elles 	", "que j' 		"}
        Dim chaine As String = ""
        Dim i As Integer
        For i = 0 To 5
            ' When the infinitive starts with a vowel or é, only the first person uses the elided
            ' pronoun stored at index 6. For example, "interdire" gives "que j' interdise".
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" _
            Or premiereL = "u" Or premiereL = "é") And i = 0 Then
                chaine = chaine & pronoms(6) & vbTab & radical.Text & terminaisonsVerbes(i) & vbNewLine
            Else
                chaine = chaine & pronoms(i) & vbTab & radical.Text & terminaisonsVerbes(i) & vbNewLine
            End If
        Next
        Conjugaison.Text = chaine

        ' Each search starts just after the previous line-feed and stops when InStr returns 0.
        ' Select(i - 7, 6) takes the six characters just before the line-feed at 1-based position
        ' i, which is the padded ending. This assumes each line break in the box's text is a
        ' single character.
        i = 1
        While i <> 0
            i = InStr(i + 1, Conjugaison.Text, Chr(10))
            If i = 0 Then Exit While
            Conjugaison.Select(i - 7, 6)
            Conjugaison.SelectionColor = Color.Red
        End While
    End Sub

    Private Sub imparfait_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imparfait.Click
        ' These endings are padded to seven characters, matching Select(i - 8, 7) in the loop
        ' below.
        Dim terminaisonsVerbes() As String = {"isse   ", "isses  ", "ît     ", "issions", "issiez ", "issent "}
        Dim pronoms() As String = {"que je 		", "que tu 		", "qu'il, elle, on ", "que nous 	", "que vous 	", "qu'ils, elles 	", "que j' 		"}
        Dim chaine As String = ""
        Dim i As Integer
        For i = 0 To 5
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" _
            Or premiereL = "u" Or premiereL = "é") And i = 0 Then
                chaine = chaine & pronoms(6) & vbTab & radical.Text & terminaisonsVerbes(i) & vbNewLine
            Else
                chaine = chaine & pronoms(i) & vbTab & radical.Text & terminaisonsVerbes(i) & vbNewLine
            End If
        Next
        Conjugaison.Text = chaine

        i = 1
        While i <> 0
            i = InStr(i + 1, Conjugaison.Text, Chr(10))
            If i = 0 Then Exit While
            Conjugaison.Select(i - 8, 7)
            Conjugaison.SelectionColor = Color.Red
        End While
    End Sub
    Private Sub Passe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Passe.Click
        ' Each auxiliary ends with a space. The search for one form therefore cannot match inside
        ' a longer form, such as "aie " inside "aies ".
        Dim terminaisonsVerbes() As String = {"aie ", "aies ", "ait ", "ayons ", "ayez ", "aient "}
        Dim pronoms() As String = {"que j' 		", "que tu 		", "qu'il, elle, on ", "que nous 	", "que vous 	", "qu'ils, elles 	"}
        Dim chaine As String = ""
        Dim i, j, h As Integer
        For i = 0 To 5
            chaine = chaine & pronoms(i) & vbTab & terminaisonsVerbes(i) & participe.Text & vbNewLine
        Next
        Conjugaison.Text = chaine

        ' InStr starts from i + 1, so each auxiliary is found after the previous one, in line
        ' order. Select(i - 1, j) converts InStr's 1-based position to the 0-based index that
        ' Select expects.
        i = 1
        h = 0
        Do
            i = InStr(i + 1, Conjugaison.Text, terminaisonsVerbes(h))
            j = terminaisonsVerbes(h).Length
            Conjugaison.Select(i - 1, j)
            Conjugaison.SelectionColor = Color.Blue
            h = h + 1
        Loop While h <= 5
    End Sub

    Private Sub PlusParfait_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PlusParfait.Click
        ' Without the trailing spaces, "eusse" would first match inside "eusses", "eussions" and
        ' the other longer forms.
        Dim terminaisonsVerbes() As String = {"eusse ", "eusses ", "eût ", "eussions ", "eussiez ", "eussent "}
        Dim pronoms() As String = {"que j' 		", "que tu 		", "qu'il, elle, on ", "que nous 	", "que vous 	", "qu'ils, elles 	"}
        Dim chaine As String = ""
        Dim i, j, h As Integer
        For i = 0 To 5
            chaine = chaine & pronoms(i) & vbTab & terminaisonsVerbes(i) & participe.Text & vbNewLine
        Next
        Conjugaison.Text = chaine

        i = 1
        h = 0
        Do
            i = InStr(i + 1, Conjugaison.Text, terminaisonsVerbes(h))
            j = terminaisonsVerbes(h).Length
            Conjugaison.Select(i - 1, j)
            Conjugaison.SelectionColor = Color.Blue
            h = h + 1
        Loop While h <= 5
    End Sub
#End Region

#Region "Conditionnel"
    Private Sub presentC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles presentC.Click
        ' All endings are seven characters wide, with "iraient" as the widest, so that the
        ' coloring uses Select(i - 8, 7).
        Dim terminaisonsVerbes() As String = {"irais  ", "irais  ", "irait  ", "irions ", "iriez  ", "iraient"}
        Dim pronoms() As String = {"je 		", "tu 		", "il, elle, on ", "nous 	", "vous 	", "ils, elles 	", "j' 		"}
        Dim chaine As String = ""
        Dim i As Integer
        For i = 0 To 5
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" _
            Or premiereL = "u" Or premiereL = "é") And i = 0 Then
                chaine = chaine & pronoms(6) & vbTab & radical.Text & terminaisonsVerbes(i) & vbNewLine
            Else
                chaine = chaine & pronoms(i) & vbTab & radical.Text & terminaisonsVerbes(i) & vbNewLine
            End If
        Next
        Conjugaison.Text = chaine

        i = 1
        While i <> 0
            i = InStr(i + 1, Conjugaison.Text, Chr(10))
            If i = 0 Then Exit While
            Conjugaison.Select(i - 8, 7)
            Conjugaison.SelectionColor = Color.Red
        End While
    End Sub

    ''' <summary>
    ''' The auxiliary starts with a vowel, so the first-person pronoun is always the elided "j'" and
    ''' no premiereL test is needed.
    ''' </summary>
    Private Sub PasseC1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseC1.Click
        Dim terminaisonsVerbes() As String = {"aurais ", "aurais ", "aurait ", "aurions ", "auriez ", "auraient "}
        Dim pronoms() As String = {"j' 		", "tu 		", "il, elle, on ", "nous 	", "vous 	", "ils, elles 	"}
        Dim chaine As String = ""
        Dim i, j, h As Integer
        For i = 0 To 5
            chaine = chaine & pronoms(i) & vbTab & terminaisonsVerbes(i) & participe.Text & vbNewLine
        Next
        Conjugaison.Text = chaine

        i = 1
        h = 0
        Do
            i = InStr(i + 1, Conjugaison.Text, terminaisonsVerbes(h))
            j = terminaisonsVerbes(h).Length
            Conjugaison.Select(i - 1, j)
            Conjugaison.SelectionColor = Color.Blue
            h = h + 1
        Loop While h <= 5
    End Sub

    ''' <summary>
    ''' The same blue-highlighting loop as PasseC1. The same endings and trailing spaces as
    ''' PlusParfait, used here with the pronouns that have no "que".
    ''' </summary>
    Private Sub PasseC2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseC2.Click
        Dim terminaisonsVerbes() As String = {"eusse ", "eusses ", "eût ", "eussions ", "eussiez ", "eussent "}
        Dim pronoms() As String = {"j' 		", "tu 		", "il, elle, on ", "nous 	", "vous 	", "ils, elles 	"}
        Dim chaine As String = ""
        Dim i, j, h As Integer
        For i = 0 To 5
            chaine = chaine & pronoms(i) & vbTab & terminaisonsVerbes(i) & participe.Text & vbNewLine
        Next
        Conjugaison.Text = chaine

        i = 1
        h = 0
        Do
            i = InStr(i + 1, Conjugaison.Text, terminaisonsVerbes(h))
            j = terminaisonsVerbes(h).Length
            Conjugaison.Select(i - 1, j)
            Conjugaison.SelectionColor = Color.Blue
            h = h + 1
        Loop While h <= 5
    End Sub
#End Region

    ''' <summary>
    ''' Holds the first character of the infinitive, and the simple-tense handlers use it for the
    ''' elision test. It stays Nothing until one of the two handlers below has run.
    ''' </summary>
    Dim premiereL As String

    Private Sub Verbes_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Verbes.SelectedIndexChanged
        ' Aconjuguer is updated so that the Activated handler later restores this same verb.
        infinitif.Text = Verbes.SelectedItem.ToString
        Aconjuguer = infinitif.Text
        ' The radical drops the last three characters of the infinitive. For example, "dire" gives
        ' "d", which leads to "dise" and "dirait".
        radical.Text = infinitif.Text.Substring(0, Len(infinitif.Text) - 3)
        ' The participle is the radical plus "it", so "dire" gives "dit".
        participe.Text = radical.Text & "it"
        premiereL = infinitif.Text.Substring(0, 1)
    End Sub

    ''' <summary>
    ''' Runs whenever the form becomes active and rebuilds radical, participe and premiereL from
    ''' Aconjuguer. A value set while the form was inactive therefore takes effect here.
    ''' </summary>
    Private Sub TroisiemeDireS_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        infinitif.Text = Aconjuguer
        radical.Text = infinitif.Text.Substring(0, Len(infinitif.Text) - 3)
        participe.Text = radical.Text & "it"
        premiereL = infinitif.Text.Substring(0, 1)
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Closes the TroisiemeDire form as well as this one.
        TroisiemeDire.Close()
        Me.Close()
    End Sub
End Class
