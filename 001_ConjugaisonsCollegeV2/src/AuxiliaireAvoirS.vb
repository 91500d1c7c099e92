''' <summary>
''' Shows avoir in the subjunctive and conditional. Each button replaces the whole text of
''' Conjugaison, so colouring from an earlier tense never carries over.
''' </summary>
Public Class AuxiliaireAvoirS

    Private Sub present_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles present.Click
        ' Implémente la conjugaison à un temps composé
        ' Réalise la chaîne de caractères de la conjugaison et inscrit la chaîne 
        ' dans le "Rich Text Bofx" Conjugaison obtenu par l'instruction
        ' Imports System.Windows.Forms
        Dim i As Integer
        Dim Invariable As String
        Dim Personne() As String
        Dim Terminaison() As String
        ' Trailing spaces pad the forms because the highlight step takes a fixed count of
        ' characters back from each line break.
        Terminaison = New String() {"aie ", "aies ", "ait  ", "ayons", "ayez ", "aient"}
        ' Shorter pronouns get extra tabs so the forms begin in one column. The third person
        ' singular is long enough to need none.
        Personne = New String() {"que j' " & Chr(9) & Chr(9), "que tu " & Chr(9) & Chr(9), "qu'il, elle, on ", _
                                    "que nous " & Chr(9), "que vous " & Chr(9), "qu'ils, elles " & Chr(9)}
        Invariable = ""
        For i = 0 To 5
            Invariable = Invariable + Personne(i) + Chr(9) + Terminaison(i) + vbCrLf
        Next
        Conjugaison.Text = Invariable
        ' Mise en évidence du verbe à conjuguer
        i = 1
        While i <> 0
            ' The box keeps only the line feed of each vbCrLf, so InStr finds one vbLf per line
            ' and returns 0 after the sixth, which ends the loop.
            i = InStr(i + 1, Conjugaison.Text, vbLf, CompareMethod.Binary)
            If i = 0 Then
                Exit While
            End If
            ' Colours the five characters just before the line feed. With the vbLf at 1-based
            ' position 30, Select(24, 5) covers 0-based positions 24 to 28, the end of that line's
            ' form.
            Conjugaison.Select(i - 6, 5)
            Conjugaison.SelectionColor = Color.Red
        End While
    End Sub

    Private Sub imparfait_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imparfait.Click
        ' Implémente la conjugaison à un temps composé
        ' Réalise la chaîne de caractères de la conjugaison et inscrit la chaîne 
        ' dans le "Rich Text Bofx" Conjugaison obtenu par l'instruction
        ' Imports System.Windows.Forms
        Dim i As Integer
        Dim Invariable As String
        Dim Personne() As String
        Dim Terminaison() As String
        Terminaison = New String() {"eusse   ", "eusses  ", "eût     ", "eussions", "eussiez ", "eussent "}
        Personne = New String() {"que j' " & Chr(9) & Chr(9), "que tu " & Chr(9) & Chr(9), "qu'il, elle, on ", _
                                    "que nous " & Chr(9), "que vous " & Chr(9), "qu'ils, elles " & Chr(9)}
        Invariable = ""
        For i = 0 To 5
            Invariable = Invariable + Personne(i) + Chr(9) + Terminaison(i) + vbCrLf
        Next
        Conjugaison.Text = Invariable
        ' Mise en évidence du verbe à conjuguer
        i = 1
        While i <> 0
            i = InStr(i + 1, Conjugaison.Text, vbLf, CompareMethod.Binary)
            If i = 0 Then
                Exit While
            End If
            ' Same rule with a width of eight, which is the padded length of every form in this
            ' tense.
            Conjugaison.Select(i - 9, 8)
            Conjugaison.SelectionColor = Color.Red
        End While
    End Sub

    Private Sub Passe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Passe.Click
        ' Implémente la conjugaison à un temps composé
        ' Réalise la chaîne de caractères de la conjugaison et inscrit la chaîne 
        ' dans le "Rich Text Bofx" Conjugaison obtenu par l'instruction
        ' Imports System.Windows.Forms
        Dim i As Integer
        Dim Invariable As String
        Dim Personne() As String
        Dim Terminaison() As String
        Terminaison = New String() {"aie   ", "aies  ", "ait    ", "ayons", "ayez ", "aient"}
        Personne = New String() {"que j' " & Chr(9) & Chr(9), "que tu " & Chr(9) & Chr(9), "qu'il, elle, on ", _
                                    "que nous " & Chr(9), "que vous " & Chr(9), "qu'ils, elles " & Chr(9)}
        Invariable = ""
        For i = 0 To 5
            ' The participle comes from the label on the form, so changing its text changes every
            ' compound line.
            Invariable = Invariable + Personne(i) + Chr(9) + Terminaison(i) + Chr(9) + participe.Text + vbCrLf
        Next
        Conjugaison.Text = Invariable
        ' Mise en évidence du verbe à conjuguer
        Dim ensemble As Integer
        i = 1
        Dim indice As Integer
        indice = 0
        Do While indice <= 5
            ' In compound tenses the participle ends each line, so the form is found by search
            ' instead of by line end. Each search starts after the previous match, keeping the six
            ' finds in person order.
            i = InStr(i + 1, Conjugaison.Text, Terminaison(indice), CompareMethod.Binary)
            ensemble = Terminaison(indice).Length
            ' InStr is 1-based and Select is 0-based, hence i - 1. A form missing from the text
            ' returns 0, and Select rejects the resulting start of -1, so each padded form must
            ' appear exactly as written in Terminaison.
            Conjugaison.Select(i - 1, ensemble)
            Conjugaison.SelectionColor = Color.Blue
            indice = indice + 1
        Loop
    End Sub

    Private Sub PlusParfait_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PlusParfait.Click
        ' Implémente la conjugaison à un temps composé
        ' Réalise la chaîne de caractères de la conjugaison et inscrit la chaîne 
        ' dans le "Rich Text Bofx" Conjugaison obtenu par l'instruction
        ' Imports System.Windows.Forms
        Dim i As Integer
        Dim Invariable As String
        Dim Personne() As String
        Dim Terminaison() As String
        Terminaison = New String() {"eusse   ", "eusses  ", "eût     ", "eussions", "eussiez ", "eussent "}
        Personne = New String() {"que j' " & Chr(9) & Chr(9), "que tu " & Chr(9) & Chr(9), "qu'il, elle, on ", _
                                    "que nous " & Chr(9), "que vous " & Chr(9), "qu'ils, elles " & Chr(9)}
        Invariable = ""
        For i = 0 To 5
            Invariable = Invariable + Personne(i) + Chr(9) + Terminaison(i) + Chr(9) + Chr(9) + participe.Text + vbCrLf
        Next
        Conjugaison.Text = Invariable
        ' Mise en évidence du verbe à conjuguer
        Dim ensemble As Integer
        i = 1
        Dim indice As Integer
        indice = 0
        Do While indice <= 5
            i = InStr(i + 1, Conjugaison.Text, Terminaison(indice), CompareMethod.Binary)
            ensemble = Terminaison(indice).Length
            Conjugaison.Select(i - 1, ensemble)
            Conjugaison.SelectionColor = Color.Blue
            indice = indice + 1
        Loop
    End Sub

    Private Sub presentC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles presentC.Click
        ' Implémente la conjugaison à un temps composé
        ' Réalise la chaîne de caractères de la conjugaison et inscrit la chaîne 
        ' dans le "Rich Text Bofx" Conjugaison obtenu par l'instruction
        ' Imports System.Windows.Forms
        Dim i As Integer
        Dim Invariable As String
        Dim Personne() As String
        Dim Terminaison() As String
        Terminaison = New String() {"aurais  ", "aurais  ", "aurait  ", "aurions ", "auriez  ", "auraient"}
        Personne = New String() {"j'  " & Chr(9) & Chr(9), "tu  " & Chr(9) & Chr(9), "il, elle, on ", _
                                    "nous  " & Chr(9), "vous  " & Chr(9), "ils, elles " & Chr(9)}
        Invariable = ""
        For i = 0 To 5
            Invariable = Invariable + Personne(i) + Chr(9) + Terminaison(i) + vbCrLf
        Next
        Conjugaison.Text = Invariable
        ' Mise en évidence du verbe à conjuguer
        i = 1
        While i <> 0
            i = InStr(i + 1, Conjugaison.Text, vbLf, CompareMethod.Binary)
            If i = 0 Then
                Exit While
            End If
            ' Width eight again; "auraient" fills it exactly and the shorter forms are padded to
            ' match.
            Conjugaison.Select(i - 9, 8)
            Conjugaison.SelectionColor = Color.Red
        End While
    End Sub

    Private Sub PasseC1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseC1.Click
        ' Implémente la conjugaison à un temps composé
        ' Réalise la chaîne de caractères de la conjugaison et inscrit la chaîne 
        ' dans le "Rich Text Bofx" Conjugaison obtenu par l'instruction
        ' Imports System.Windows.Forms
        Dim i As Integer
        Dim Invariable As String
        Dim Personne() As String
        Dim Terminaison() As String
        Terminaison = New String() {"aurais  ", "aurais  ", "aurait  ", "aurions ", "auriez  ", "auraient"}
        Personne = New String() {"j'  " & Chr(9) & Chr(9), "tu  " & Chr(9) & Chr(9), "il, elle, on ", _
                                    "nous  " & Chr(9), "vous  " & Chr(9), "ils, elles " & Chr(9)}
        Invariable = ""
        For i = 0 To 5
            Invariable = Invariable + Personne(i) + Chr(9) + Terminaison(i) + Chr(9) + participe.Text + vbCrLf
        Next
        Conjugaison.Text = Invariable
        ' Mise en évidence du verbe à conjuguer
        Dim ensemble As Integer
        i = 1
        Dim indice As Integer
        indice = 0
        Do While indice <= 5
            ' Starting after the previous match matters here. "aurais  " appears twice, and a
            ' search from the start would colour the first person again instead of the second.
            i = InStr(i + 1, Conjugaison.Text, Terminaison(indice), CompareMethod.Binary)
            ensemble = Terminaison(indice).Length
            Conjugaison.Select(i - 1, ensemble)
            Conjugaison.SelectionColor = Color.Blue
            indice = indice + 1
        Loop
    End Sub

    Private Sub PasseC2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseC2.Click
        ' Implémente la conjugaison à un temps composé
        ' Réalise la chaîne de caractères de la conjugaison et inscrit la chaîne 
        ' dans le "Rich Text Bofx" Conjugaison obtenu par l'instruction
        ' Imports System.Windows.Forms
        Dim i As Integer
        Dim Invariable As String
        Dim Personne() As String
        Dim Terminaison() As String
        Terminaison = New String() {"eusse   ", "eusses  ", "eût     ", "eussions", "eussiez ", "eussent "}
        Personne = New String() {"j' " & Chr(9) & Chr(9), "tu " & Chr(9) & Chr(9), "il, elle, on ", _
                                    "nous " & Chr(9), "vous " & Chr(9), "ils, elles " & Chr(9)}
        Invariable = ""
        For i = 0 To 5
            Invariable = Invariable + Personne(i) + Chr(9) + Terminaison(i) + Chr(9) + Chr(9) + participe.Text + vbCrLf
        Next
        Conjugaison.Text = Invariable
        ' Mise en évidence du verbe à conjuguer
        Dim ensemble As Integer
        i = 1
        Dim indice As Integer
        indice = 0
        Do While indice <= 5
            i = InStr(i + 1, Conjugaison.Text, Terminaison(indice), CompareMethod.Binary)
            ensemble = Terminaison(indice).Length
            Conjugaison.Select(i - 1, ensemble)
            Conjugaison.SelectionColor = Color.Blue
            indice = indice + 1
        Loop
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Closing this window also closes the indicative window of the same verb.
        AuxiliaireAvoir.Close()
        Me.Close()
    End Sub
End Class
