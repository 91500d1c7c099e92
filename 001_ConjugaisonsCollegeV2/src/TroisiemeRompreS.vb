''' <summary>
''' Builds French conjugation tables for a chosen infinitive and shows them in the Conjugaison text
''' box. The verb arrives either from the Verbes list or from Aconjuguer when the form is activated;
''' both paths fill infinitif, radical, participe and premiereL, which every tense button then
''' reads. Simple tenses join a pronoun, the radical and a padded ending, then colour the ending
''' red. Compound tenses join a pronoun, an auxiliary form and the participle, then colour the
''' auxiliary blue. Tense buttons rely on a verb having been loaded first.
''' </summary>
Public Class TroisiemeRompreS

    ''' <summary>
    ''' First letter of the infinitive; the simple tenses test it against vowels to pick the elided
    ''' pronoun for the first person.
    ''' </summary>
    Dim premiereL As String
    Private Sub present_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles present.Click

        ' Endings are padded to four characters so the red highlight below can use one fixed
        ' width.
        Dim T1() As String = {"e   ", "es  ", "e   ", "ions", "iez ", "ent "}
        Dim P1() As String = {"que je 		", "que tu 		", "qu'il, elle, on ", "que nous 	", "que vous 	", "qu'ils, elles 	", "que j' 		"}
        Dim k As Integer
        Dim T As String
        T = ""
        For k = 0 To 5
            ' Only the first person (k = 0) elides, so a verb starting with a vowel or "é" uses
            ' P1(6) instead of P1(0).
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And k = 0 Then
                T = T & P1(6) & vbTab & radical.Text & T1(k) & vbCrLf
            Else
                T = T & P1(k) & vbTab & radical.Text & T1(k) & vbCrLf
            End If
        Next k
        Conjugaison.Text = T

        Dim y As Integer
        Dim j As Integer
        y = 1
        ' Each line ends with its padded ending followed by a line break, so every line feed marks
        ' the end of one ending; InStr returns 0 after the last one and the loop exits.
        Do While y <> 0
            y = InStr(y + 1, Conjugaison.Text, vbLf)
            j = 4
            If y <> 0 Then
                ' InStr is 1-based and Select is 0-based, so y - 5 starts four characters before
                ' the line feed; if the feed is at 30, Select(25, 4) covers characters 26 to 29,
                ' the padded ending, as long as the control keeps each line break as a single LF.
                Conjugaison.Select(y - 5, j)
                Conjugaison.SelectionColor = Color.Red
            Else
                Exit Do
            End If

        Loop

    End Sub

    Private Sub imparfait_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imparfait.Click
        ' All endings are padded to seven characters to match the fixed offset y - 8 and width 7
        ' used below.
        Dim T1() As String = {"isse   ", "isses  ", "ît     ", "issions", "issiez ", "issent "}
        Dim P1() As String = {"que je 		", "que tu 		", "qu'il, elle, on ", "que nous 	", "que vous 	", "qu'ils, elles 	", "que j' 		"}
        Dim k As Integer
        Dim T As String
        T = ""
        For k = 0 To 5
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And k = 0 Then
                T = T & P1(6) & vbTab & radical.Text & T1(k) & vbCrLf
            Else
                T = T & P1(k) & vbTab & radical.Text & T1(k) & vbCrLf
            End If
        Next k
        Conjugaison.Text = T

        Dim y As Integer
        Dim j As Integer
        y = 1
        Do While y <> 0
            y = InStr(y + 1, Conjugaison.Text, vbLf)
            j = 7
            If y <> 0 Then
                Conjugaison.Select(y - 8, j)
                Conjugaison.SelectionColor = Color.Red
            Else
                Exit Do
            End If

        Loop

    End Sub

    ''' <summary>
    ''' Compound tenses need no elision check, since every auxiliary form here starts with a vowel
    ''' and P1(0) is already elided.
    ''' </summary>
    Private Sub Passe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Passe.Click
        Dim T1() As String = {"aie ", "aies ", "ait ", "ayons ", "ayez ", "aient "}
        Dim P1() As String = {"que j' 		", "que tu 		", "qu'il, elle, on ", "que nous 	", "que vous 	", "qu'ils, elles 	"}
        Dim k As Integer
        Dim T As String
        T = ""
        For k = 0 To 5
            T = T & P1(k) & vbTab & T1(k) & participe.Text & vbCrLf
        Next k
        Conjugaison.Text = T

        Dim j As Integer
        Dim i As Integer
        Dim y As Integer
        i = 1
        y = 0
        Do
            ' Each search starts one past the previous match, so the six auxiliary forms are found
            ' in line order.
            i = InStr(i + 1, Conjugaison.Text, T1(y))
            j = T1(y).Length
            ' InStr's 1-based result is turned into Select's 0-based start; the selection length
            ' is the auxiliary form with its trailing space.
            Conjugaison.Select(i - 1, j)
            Conjugaison.SelectionColor = Color.Blue
            y = y + 1
        Loop While y <= 5

    End Sub

    Private Sub PlusParfait_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PlusParfait.Click
        Dim T1() As String = {"eusse ", "eusses ", "eût ", "eussions ", "eussiez ", "eussent "}
        Dim P1() As String = {"que j' 		", "que tu 		", "qu'il, elle, on ", "que nous 	", "que vous 	", "qu'ils, elles 	"}
        Dim k As Integer
        Dim T As String
        T = ""
        For k = 0 To 5
            T = T & P1(k) & vbTab & T1(k) & participe.Text & vbCrLf
        Next k
        Conjugaison.Text = T

        Dim j As Integer
        Dim i As Integer
        Dim y As Integer
        i = 1
        y = 0
        Do
            i = InStr(i + 1, Conjugaison.Text, T1(y))
            j = T1(y).Length
            Conjugaison.Select(i - 1, j)
            Conjugaison.SelectionColor = Color.Blue
            y = y + 1
        Loop While y <= 5

    End Sub

    Private Sub presentC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles presentC.Click
        ' Endings are padded to six characters for the width-6 highlight at offset y - 7.
        Dim T1() As String = {"rais  ", "rais  ", "rait  ", "rions ", "riez  ", "raient"}
        Dim P1() As String = {"je 		", "tu 		", "il, elle, on ", "nous 	", "vous 	", "ils, elles 	", "j' 		"}
        Dim k As Integer
        Dim T As String
        T = ""
        For k = 0 To 5
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And k = 0 Then
                T = T & P1(6) & vbTab & radical.Text & T1(k) & vbCrLf
            Else
                T = T & P1(k) & vbTab & radical.Text & T1(k) & vbCrLf
            End If
        Next k
        Conjugaison.Text = T

        Dim y As Integer
        Dim j As Integer
        y = 1
        Do While y <> 0
            y = InStr(y + 1, Conjugaison.Text, vbLf)
            j = 6
            If y <> 0 Then
                Conjugaison.Select(y - 7, j)
                Conjugaison.SelectionColor = Color.Red
            Else
                Exit Do
            End If

        Loop

    End Sub

    Private Sub PasseC1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseC1.Click
        Dim T1() As String = {"aurais ", "aurais ", "aurait ", "aurions ", "auriez ", "auraient "}
        Dim P1() As String = {"j' 		", "tu 		", "il, elle, on ", "nous 	", "vous 	", "ils, elles 	"}
        Dim k As Integer
        Dim T As String
        T = ""
        For k = 0 To 5
            T = T & P1(k) & vbTab & T1(k) & participe.Text & vbCrLf
        Next k
        Conjugaison.Text = T

        Dim j As Integer
        Dim i As Integer
        Dim y As Integer
        i = 1
        y = 0
        Do
            ' The first and second person share the form "aurais ", and starting past the first
            ' match makes the second search find the tu line rather than the je line.
            i = InStr(i + 1, Conjugaison.Text, T1(y))
            j = T1(y).Length
            Conjugaison.Select(i - 1, j)
            Conjugaison.SelectionColor = Color.Blue
            y = y + 1
        Loop While y <= 5

    End Sub

    Private Sub PasseC2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseC2.Click
        Dim T1() As String = {"eusse ", "eusses ", "eût ", "eussions ", "eussiez ", "eussent "}
        Dim P1() As String = {"j' 		", "tu 		", "il, elle, on ", "nous 	", "vous 	", "ils, elles 	"}
        Dim k As Integer
        Dim T As String
        T = ""
        For k = 0 To 5
            T = T & P1(k) & vbTab & T1(k) & participe.Text & vbCrLf
        Next k
        Conjugaison.Text = T

        Dim j As Integer
        Dim i As Integer
        Dim y As Integer
        i = 1
        y = 0
        Do
            i = InStr(i + 1, Conjugaison.Text, T1(y))
            j = T1(y).Length
            Conjugaison.Select(i - 1, j)
            Conjugaison.SelectionColor = Color.Blue
            y = y + 1
        Loop While y <= 5

    End Sub

    ''' <summary>
    ''' The radical is the infinitive minus its last two letters and the participle is that radical
    ''' plus "u", so "rompre" gives "romp" and "rompu"; an infinitive shorter than two characters
    ''' would make Substring fail.
    ''' </summary>
    Private Sub Verbes_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Verbes.SelectedIndexChanged
        infinitif.Text = Verbes.SelectedItem.ToString
        ' Storing the verb in Aconjuguer lets the Activated handler restore it when the form comes
        ' back into focus.
        Aconjuguer = infinitif.Text
        radical.Text = infinitif.Text.Substring(0, Len(infinitif.Text) - 2)
        participe.Text = radical.Text & "u"
        premiereL = infinitif.Text.Substring(0, 1)
    End Sub

    ''' <summary>
    ''' Runs on every activation and rebuilds all derived fields from Aconjuguer, which must
    ''' therefore hold a verb of at least two characters.
    ''' </summary>
    Private Sub TroisiemeRompreS_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        infinitif.Text = Aconjuguer
        radical.Text = infinitif.Text.Substring(0, Len(infinitif.Text) - 2)
        participe.Text = radical.Text & "u"
        premiereL = infinitif.Text.Substring(0, 1)
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Calls Close on TroisiemeRompre before closing this form, so both are dismissed together.
        TroisiemeRompre.Close()
        Me.Close()
    End Sub
End Class
