''' <summary>
''' Shows the conjugation of an infinitive given through Aconjuguer, with one button per tense
''' filling the Conjugaison box and colouring part of each line. On load, the radical, the
''' participle and the first letter are derived once, and every simple-tense handler relies on them.
''' Simple tenses join pronoun, radical and a padded ending, then colour the ending red. Compound
''' tenses join pronoun, auxiliary and participle, then colour the auxiliary blue. One button opens
''' the TroisiemePouvoirS form, and another closes it along with this one.
''' </summary>
Public Class TroisiemePouvoir
    ''' <summary>
    ''' Set in Load, and read by every simple-tense handler to choose the elided first-person
    ''' pronoun.
    ''' </summary>
    Dim premiereL As String
    ''' <summary>
    ''' The tabs line up the verb column. Entries 0 to 5 follow person order, and entry 6 is the
    ''' elided form used in place of entry 0 before a vowel or "é".
    ''' </summary>
    Dim pronom() As String = {"je " & vbTab & vbTab, "tu " & vbTab & vbTab, _
          "il, elle, on ", "nous " & vbTab, "vous " & vbTab, "ils, elles " & vbTab, "j' " & vbTab & vbTab} 'personne et pronom
    Private Sub present_Click(ByVal sender As System.Object, _
    ByVal e As System.EventArgs) Handles present.Click
        ' Every ending is padded to 6 characters, because the colouring loop below finds each
        ' ending by counting back from the line break.
        Dim Temps() As String = {"eux   ", "eux   ", "eut   ", "ouvons", _
                                 "ouvez ", "euvent"}
        Dim Conj As String = ""
        Dim p As Integer
        For p = 0 To 5
            ' Only the first person is elided, so "j' " replaces "je " when the infinitive starts
            ' with a, e, i, o, u or é.
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And p = 0 Then
                Conj += pronom(6) + vbTab + radical.Text + Temps(p) + vbCrLf
            Else
                Conj += pronom(p) + vbTab + radical.Text + Temps(p) + vbCrLf
            End If
        Next
        Conjugaison.Text = Conj
        Dim f As Integer
        f = 1
        ' InStr is 1-based and returns 0 when nothing is found, which ends the loop. The first
        ' search starts at position 2.
        While f <> 0
            f = InStr(f + 1, Conjugaison.Text, vbLf)
            If f = 0 Then Exit While
            ' If the LF stands at 1-based position f, its zero-based index is f-1. The 6 ending
            ' characters then sit at zero-based f-7 to f-2, so Select(f-7, 6) covers exactly the
            ' ending, provided each line ends in a single LF.
            Conjugaison.Select(f - 7, 6)
            Conjugaison.SelectionColor = Color.Red
        End While
    End Sub

    Private Sub imparfait_Click(ByVal sender As System.Object, _
    ByVal e As System.EventArgs) Handles imparfait.Click
        ' Padded to 8 characters, which matches Select(f-9, 8) below.
        Dim Temps() As String = {"ouvais  ", "ouvais  ", "ouvait  ", _
                                 "ouvions ", "ouviez  ", "ouvaient"}
        Dim Conj As String = ""
        Dim p As Integer
        For p = 0 To 5
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And p = 0 Then
                Conj += pronom(6) + vbTab + radical.Text + Temps(p) + vbCrLf
            Else
                Conj += pronom(p) + vbTab + radical.Text + Temps(p) + vbCrLf
            End If
        Next
        Conjugaison.Text = Conj
        Dim f As Integer
        f = 1
        While f <> 0
            f = InStr(f + 1, Conjugaison.Text, vbLf)
            If f = 0 Then Exit While
            Conjugaison.Select(f - 9, 8)
            Conjugaison.SelectionColor = Color.Red
        End While
    End Sub

    Private Sub futur_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles futur.Click
        ' Padded to 7 characters, which matches Select(f-8, 7) below.
        Dim Temps() As String = {"ourrai ", "ourras ", "ourra  ", _
                                 "ourrons", "ourrez ", "ourront"}
        Dim Conj As String = ""
        Dim p As Integer
        For p = 0 To 5
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And p = 0 Then
                Conj += pronom(6) + vbTab + radical.Text + Temps(p) + vbCrLf
            Else
                Conj += pronom(p) + vbTab + radical.Text + Temps(p) + vbCrLf
            End If
        Next
        Conjugaison.Text = Conj
        Dim f As Integer
        f = 1
        While f <> 0
            f = InStr(f + 1, Conjugaison.Text, vbLf)
            If f = 0 Then Exit While
            Conjugaison.Select(f - 8, 7)
            Conjugaison.SelectionColor = Color.Red
        End While
    End Sub

    Private Sub PasseSimple_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseSimple.Click
        ' Padded to 5 characters, which matches Select(f-6, 5) below.
        Dim Temps() As String = {"us   ", "us   ", "ut   ", "ûmes ", "ûtes ", "urent"}
        Dim radicaltronc As String
        radicaltronc = radical.Text.Substring(0, Len(radical.Text) - 1)
        Dim Conj As String = ""
        Dim p As Integer
        For p = 0 To 5
            If (premiereL = "a" Or premiereL = "e" Or premiereL = "i" Or premiereL = "o" Or premiereL = "u" Or premiereL = "é") And p = 0 Then
                Conj += pronom(6) + vbTab + radical.Text + Temps(p) + vbCrLf
            Else
                Conj += pronom(p) + vbTab + radical.Text + Temps(p) + vbCrLf
            End If
        Next
        Conjugaison.Text = Conj
        Dim f As Integer
        f = 1
        While f <> 0
            f = InStr(f + 1, Conjugaison.Text, vbLf)
            If f = 0 Then Exit While
            Conjugaison.Select(f - 6, 5)
            Conjugaison.SelectionColor = Color.Red
        End While
    End Sub

    Private Sub PasseCompose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseCompose.Click
        Dim ChoixAuxiliaire() As String = {"ai ", "as ", "a ", "avons ", "avez ", "ont "}
        ' The first person here is always "j' ", since these auxiliaries all begin with a vowel.
        Dim personne() As String = {"j' " & vbTab & vbTab, "tu " & vbTab & vbTab, _
          "il, elle, on ", "nous " & vbTab, "vous " & vbTab, "ils, elles " & vbTab}
        Dim Conj As String = ""
        Dim j, i, f, n As Integer
        For j = 0 To 5
            Conj += personne(j) + vbTab + ChoixAuxiliaire(j) + participe.Text + vbCrLf
        Next
        Conjugaison.Text = Conj
        f = 1
        ' Each search starts just after the previous match, so repeated auxiliaries such as "avais
        ' " are found in line order. InStr's 1-based result f becomes zero-based start f-1. The
        ' length includes the trailing space.
        For i = 0 To 5
            f = InStr(f + 1, Conjugaison.Text, ChoixAuxiliaire(i))
            n = ChoixAuxiliaire(i).Length
            Conjugaison.Select(f - 1, n)
            Conjugaison.SelectionColor = Color.Blue
        Next
    End Sub

    Private Sub PlusParfait_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PlusParfait.Click
        ' The first two entries are identical. This is why the search below has to move forward
        ' from the last match.
        Dim ChoixAuxiliaire() As String = {"avais ", "avais ", "avait ", "avions ", "aviez ", "avaient "}
        Dim personne() As String = {"j' " & vbTab & vbTab, "tu " & vbTab & vbTab, _
          "il, elle, on ", "nous " & vbTab, "vous " & vbTab, "ils, elles " & vbTab}
        Dim Conj As String = ""
        Dim j, i, f, n As Integer
        For j = 0 To 5
            Conj += personne(j) + vbTab + ChoixAuxiliaire(j) + participe.Text + vbCrLf
        Next
        Conjugaison.Text = Conj
        f = 1
        For i = 0 To 5
            f = InStr(f + 1, Conjugaison.Text, ChoixAuxiliaire(i))
            n = ChoixAuxiliaire(i).Length
            Conjugaison.Select(f - 1, n)
            Conjugaison.SelectionColor = Color.Blue
        Next
    End Sub

    Private Sub PasseAnterieur_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseAnterieur.Click
        Dim ChoixAuxiliaire() As String = {"eus ", "eus ", "eut ", "eûmes ", "eûtes ", "eurent "}
        Dim personne() As String = {"j' " & vbTab & vbTab, "tu " & vbTab & vbTab, _
          "il, elle, on ", "nous " & vbTab, "vous " & vbTab, "ils, elles " & vbTab}
        Dim Conj As String = ""
        Dim j, i, f, n As Integer
        For j = 0 To 5
            Conj += personne(j) + vbTab + ChoixAuxiliaire(j) + participe.Text + vbCrLf
        Next
        Conjugaison.Text = Conj
        f = 1
        For i = 0 To 5
            f = InStr(f + 1, Conjugaison.Text, ChoixAuxiliaire(i))
            n = ChoixAuxiliaire(i).Length
            Conjugaison.Select(f - 1, n)
            Conjugaison.SelectionColor = Color.Blue
        Next
    End Sub

    Private Sub FuturAnterieur_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FuturAnterieur.Click
        Dim ChoixAuxiliaire() As String = {"aurai ", "auras ", "aura ", "aurons ", "aurez ", "auront "}
        Dim personne() As String = {"j' " & vbTab & vbTab, "tu " & vbTab & vbTab, _
          "il, elle, on ", "nous " & vbTab, "vous " & vbTab, "ils, elles " & vbTab}
        Dim Conj As String = ""
        Dim j, i, f, n As Integer
        For j = 0 To 5
            Conj += personne(j) + vbTab + ChoixAuxiliaire(j) + participe.Text + vbCrLf
        Next
        Conjugaison.Text = Conj
        f = 1
        For i = 0 To 5
            f = InStr(f + 1, Conjugaison.Text, ChoixAuxiliaire(i))
            n = ChoixAuxiliaire(i).Length
            Conjugaison.Select(f - 1, n)
            Conjugaison.SelectionColor = Color.Blue
        Next
    End Sub

    ''' <summary>
    ''' The radical is the infinitive minus its last 6 characters. For example, "pouvoir" gives "p",
    ''' which yields "peux" and the participle "pu". An infinitive shorter than 6 characters makes
    ''' Substring throw ArgumentOutOfRangeException.
    ''' </summary>
    Private Sub TroisiemePouvoir_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        infinitif.Text = Aconjuguer
        radical.Text = infinitif.Text.Substring(0, Len(infinitif.Text) - 6)
        participe.Text = radical.Text + "u"
        ' Only the first character is kept, so the vowel tests in the tense handlers compare
        ' single characters.
        premiereL = infinitif.Text.Substring(0, 1)
    End Sub

    Private Sub BtnSubjonctif_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSubjonctif.Click
        ' Opens the TroisiemePouvoirS form through its default instance.
        TroisiemePouvoirS.Show()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Closes the TroisiemePouvoirS form before this one, so both windows close together.
        TroisiemePouvoirS.Close()
        Me.Close()
    End Sub
End Class
