''' <summary>
''' Builds six-row French conjugation tables for one verb, one button per tense, and writes them
''' into the Conjugaison box with the part that varies coloured. The list handler and the Activated
''' handler derive the radical, the participle and the first letter from the infinitive, and every
''' tense handler reads those values, so one of them must run before a tense is clicked. Simple
''' tenses append fixed endings to the radical and colour those endings red. Compound tenses put an
''' auxiliary before the participle and colour the auxiliary blue. The closing button also closes
''' the TroisiemeLuire form.
''' </summary>
Public Class TroisiemeLuireS

    ''' <summary>
    ''' The tense handlers compare this case-sensitively with lowercase a, e, i, o, u and é only, so
    ''' a capital or any other accented initial keeps the unelided pronoun.
    ''' </summary>
    Dim premiereL As String ' pour savoir s'il s'agit d'un verbe commençant par une voyelle ou non

    Private Sub present_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles present.Click
        ' Every ending is padded to six characters so the highlight loop can select a fixed width
        ' before each line break; changing an ending's length means changing Select(x - 7, 6) as
        ' well.
        Dim tabTerm() As String = {"ise   ", "ises  ", "ise   ", "isions", "isiez ", "isent "}
        Dim tabPP() As String = {"que je 		", "que tu 		", "qu'il, elle, on ", "que nous 	", "que vous 	", "qu'ils, elles 	", "que j' 		"}
        Dim x, i As Integer
        Dim Conjug As String = ""

        For i = 0 To 5 Step 1
            ' Only the first-person row elides: with a vowel initial, index 6 gives que j' in
            ' place of que je.
            If (Me.premiereL = "a" Or Me.premiereL = "e" Or Me.premiereL = "i" Or Me.premiereL = "o" Or Me.premiereL = "u" Or Me.premiereL = "é") And i = 0 Then
                Conjug = Conjug & tabPP(6) & vbTab & Me.radical.Text & tabTerm(i) & vbCrLf
            Else
                Conjug = Conjug & tabPP(i) & vbTab & Me.radical.Text & tabTerm(i) & vbCrLf
            End If
        Next
        Me.Conjugaison.Text = Conjug

        x = 1
        ' The loop ends when InStr, which is 1-based, returns 0 after the last line feed; each
        ' search starts one past the previous hit.
        Do While x <> 0
            x = InStr(x + 1, Me.Conjugaison.Text, vbLf)
            If x = 0 Then Exit Do
            ' Taking x - 7 as the 0-based start picks the six characters just before the line
            ' break. For example, a line feed found at 30 selects indices 23 to 28, which is the
            ' padded ending.
            Me.Conjugaison.Select(x - 7, 6)
            Me.Conjugaison.SelectionColor = Color.Red
        Loop
    End Sub

    Private Sub imparfait_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imparfait.Click
        ' These endings are padded to nine characters, the length of isissions, to match Select(x
        ' - 10, 9) below.
        Dim tabTerm() As String = {"isisse   ", "isisses  ", "isît     ", "isissions", "isissiez ", "isissent "}
        Dim tabPP() As String = {"que je 		", "que tu 		", "qu'il, elle, on ", "que nous 	", "que vous 	", "qu'ils, elles 	", "que j' 		"}
        Dim x, i As Integer
        Dim Conjug As String = ""

        For i = 0 To 5 Step 1
            If (Me.premiereL = "a" Or Me.premiereL = "e" Or Me.premiereL = "i" Or Me.premiereL = "o" Or Me.premiereL = "u" Or Me.premiereL = "é") And i = 0 Then
                Conjug = Conjug & tabPP(6) & vbTab & Me.radical.Text & tabTerm(i) & vbCrLf
            Else
                Conjug = Conjug & tabPP(i) & vbTab & Me.radical.Text & tabTerm(i) & vbCrLf
            End If
        Next
        Me.Conjugaison.Text = Conjug
        x = 1
        Do While x <> 0
            x = InStr(x + 1, Me.Conjugaison.Text, vbLf)
            If x = 0 Then Exit Do
            Me.Conjugaison.Select(x - 10, 9)
            Me.Conjugaison.SelectionColor = Color.Red
        Loop
    End Sub

    Private Sub Passe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Passe.Click
        ' Each auxiliary ends with a space, so a search cannot match the start of a longer form,
        ' such as eusse inside eusses. The first pronoun is always que j' because every auxiliary
        ' here begins with a vowel.
        Dim tabAuxiliaire() As String = {"aie ", "aies ", "ait ", "ayons ", "ayez ", "aient "}
        Dim x, i As Integer
        Dim nbChar As Integer
        Dim tabPP() As String = {"que j' 		", "que tu 		", "qu'il, elle, on ", "que nous 	", "que vous 	", "qu'ils, elles 	"}
        Dim Conjug As String = ""

        For i = 0 To 5 Step 1
            Conjug = Conjug & tabPP(i) & vbTab & tabAuxiliaire(i) & Me.participe.Text & vbCrLf
        Next
        Me.Conjugaison.Text = Conjug

        'Je sélectionne l'auxiliaire
        x = 1
        For i = 0 To 5 Step 1
            ' Searching from one past the previous match keeps repeated forms apart, so the two
            ' aurais rows in PasseC1 are found in order rather than the first one twice.
            x = InStr(x + 1, Me.Conjugaison.Text, tabAuxiliaire(i))
            nbChar = tabAuxiliaire(i).Length
            ' Subtracting 1 turns the 1-based InStr position into the 0-based start that Select
            ' expects.
            Me.Conjugaison.Select(x - 1, nbChar)
            Me.Conjugaison.SelectionColor = Color.Blue
        Next
    End Sub

    Private Sub PlusParfait_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PlusParfait.Click
        Dim tabAuxiliaire() As String = {"eusse ", "eusses ", "eût ", "eussions ", "eussiez ", "eussent "}
        Dim x, i As Integer
        Dim nbChar As Integer
        Dim tabPP() As String = {"que j' 		", "que tu 		", "qu'il, elle, on ", "que nous 	", "que vous 	", "qu'ils, elles 	"}
        Dim Conjug As String = ""

        For i = 0 To 5 Step 1
            Conjug = Conjug & tabPP(i) & vbTab & tabAuxiliaire(i) & Me.participe.Text & vbCrLf
        Next
        Me.Conjugaison.Text = Conjug

        'Je sélectionne l'auxiliaire
        x = 1
        For i = 0 To 5 Step 1
            x = InStr(x + 1, Me.Conjugaison.Text, tabAuxiliaire(i))
            nbChar = tabAuxiliaire(i).Length
            Me.Conjugaison.Select(x - 1, nbChar)
            Me.Conjugaison.SelectionColor = Color.Blue
        Next
    End Sub


    Private Sub presentC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles presentC.Click
        ' These endings are padded to seven characters, the length of iraient, to match Select(x -
        ' 8, 7); the pronouns carry no que.
        Dim tabTerm() As String = {"irais  ", "irais  ", "irait  ", "irions ", "iriez  ", "iraient"}
        Dim tabPP() As String = {"je 		", "tu 		", "il, elle, on ", "nous 	", "vous 	", "ils, elles 	", "j' 		"}
        Dim x, i As Integer
        Dim Conjug As String = ""

        For i = 0 To 5 Step 1
            If (Me.premiereL = "a" Or Me.premiereL = "e" Or Me.premiereL = "i" Or Me.premiereL = "o" Or Me.premiereL = "u" Or Me.premiereL = "é") And i = 0 Then
                Conjug = Conjug & tabPP(6) & vbTab & Me.radical.Text & tabTerm(i) & vbCrLf
            Else
                Conjug = Conjug & tabPP(i) & vbTab & Me.radical.Text & tabTerm(i) & vbCrLf
            End If
        Next
        Me.Conjugaison.Text = Conjug
        x = 1
        Do While x <> 0
            x = InStr(x + 1, Me.Conjugaison.Text, vbLf)
            If x = 0 Then Exit Do
            Me.Conjugaison.Select(x - 8, 7)
            Me.Conjugaison.SelectionColor = Color.Red
        Loop
    End Sub

    Private Sub PasseC1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseC1.Click
        Dim tabAuxiliaire() As String = {"aurais ", "aurais ", "aurait ", "aurions ", "auriez ", "auraient "}
        Dim x, i As Integer
        Dim nbChar As Integer
        Dim tabPP() As String = {"j' 		", "tu 		", "il, elle, on ", "nous 	", "vous 	", "ils, elles 	"}
        Dim Conjug As String = ""

        For i = 0 To 5 Step 1
            Conjug = Conjug & tabPP(i) & vbTab & tabAuxiliaire(i) & Me.participe.Text & vbCrLf
        Next
        Me.Conjugaison.Text = Conjug

        'Je sélectionne l'auxiliaire
        x = 1
        For i = 0 To 5 Step 1
            x = InStr(x + 1, Me.Conjugaison.Text, tabAuxiliaire(i))
            nbChar = tabAuxiliaire(i).Length
            Me.Conjugaison.Select(x - 1, nbChar)
            Me.Conjugaison.SelectionColor = Color.Blue
        Next
    End Sub

    Private Sub PasseC2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseC2.Click
        ' These are the same auxiliaries as in PlusParfait but with pronouns that have no que.
        Dim tabAuxiliaire() As String = {"eusse ", "eusses ", "eût ", "eussions ", "eussiez ", "eussent "}
        Dim x, i As Integer
        Dim nbChar As Integer
        Dim tabPP() As String = {"j' 		", "tu 		", "il, elle, on ", "nous 	", "vous 	", "ils, elles 	"}
        Dim Conjug As String = ""

        For i = 0 To 5 Step 1
            Conjug = Conjug & tabPP(i) & vbTab & tabAuxiliaire(i) & Me.participe.Text & vbCrLf
        Next
        Me.Conjugaison.Text = Conjug

        'Je sélectionne l'auxiliaire
        x = 1
        For i = 0 To 5 Step 1
            x = InStr(x + 1, Me.Conjugaison.Text, tabAuxiliaire(i))
            nbChar = tabAuxiliaire(i).Length
            Me.Conjugaison.Select(x - 1, nbChar)
            Me.Conjugaison.SelectionColor = Color.Blue
        Next
    End Sub

    Private Sub Verbes_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Verbes.SelectedIndexChanged
        Me.infinitif.Text = Me.Verbes.SelectedItem.ToString()
        ' Storing the choice in Aconjuguer lets the Activated handler rebuild the same verb later.
        Aconjuguer = Me.infinitif.Text
        ' The radical drops the last three letters and the participle adds i, so nuire gives nu
        ' and nui and its present row becomes nuise. The infinitive needs at least three
        ' characters.
        Me.radical.Text = Me.infinitif.Text.Substring(0, Len(Me.infinitif.Text) - 3)
        Me.participe.Text = Me.radical.Text & "i"
        Me.premiereL = Me.infinitif.Text.Substring(0, 1)
    End Sub

    Private Sub TroisiemeLuireS_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        ' This runs each time the form is activated, so the radical, participle and first letter
        ' always follow the current value of Aconjuguer, even when it was set elsewhere.
        Me.infinitif.Text = Aconjuguer
        Me.radical.Text = Me.infinitif.Text.Substring(0, Len(Me.infinitif.Text) - 3)
        Me.participe.Text = Me.radical.Text & "i"
        Me.premiereL = Me.infinitif.Text.Substring(0, 1)
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' The TroisiemeLuire form is closed first, then this form.
        TroisiemeLuire.Close()
        Me.Close()
    End Sub
End Class
