''' <summary>
''' Shows a six-person table of the verb être in the subjunctive and conditional tenses in the
''' Conjugaison box, one button per tense, and colours the conjugated form on each line. Each
''' handler builds the text from two parallel six-entry arrays, pronoun then form, replaces the
''' box's whole text, then scans that text to colour it. The simple tenses paint a fixed-width span
''' red before each line feed. The compound tenses append the participe text after the auxiliary and
''' paint each auxiliary blue by searching for it. The handlers share only the Conjugaison and
''' participe controls and need no particular call order.
''' </summary>
Public Class AuxiliaireEtreS

    Private Sub present_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles present.Click
        Dim condit As String
        Dim tabconj(), tabterm() As String
        Dim pos As Integer
        ' Every ending is padded to exactly six characters because the colouring loop below
        ' selects a fixed six characters before each line feed.
        tabterm = {"sois  ", "sois  ", "soit  ", "soyons", "soyez ", "soient"}
        ' Entries pair index-for-index with tabterm, and the tab counts differ by pronoun length
        ' so the forms line up in one column.
        tabconj = {"que je " & vbTab & vbTab, "que tu " & vbTab & vbTab, "qu'il, elle, on ", "que nous " & vbTab, "que vous " & vbTab, "qu'ils, elles " & vbTab}
        condit = ""
        For pos = 0 To 5
            condit = condit & tabconj(pos) & vbTab & tabterm(pos) & vbNewLine
        Next
        Conjugaison.Text = condit
        pos = 1
        Do While pos <> 0
            ' Searching from one past the previous hit finds each line feed in turn, and InStr
            ' returns 0 after the last one, which ends the loop. For example, a line feed found at
            ' position 17 gives Select(10, 6), the six characters just before it.
            pos = InStr((pos + 1), Conjugaison.Text, vbLf)
            If pos = 0 Then
                Exit Do
            End If
            Conjugaison.Select((pos - 7), 6)
            Conjugaison.SelectionColor = Color.Red
        Loop
    End Sub

    Private Sub imparfait_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imparfait.Click
        Dim condit As String
        Dim tabconj(), tabterm() As String
        Dim pos As Integer
        ' These widths feed the eight-character selection made before each line feed below.
        tabterm = {"fusse   ", "fusses  ", "fût    ", "fussions", "fussiez ", "fussent "}
        tabconj = {"que je " & vbTab & vbTab, "que tu " & vbTab & vbTab, "qu'il, elle, on ", "que nous " & vbTab, "que vous " & vbTab, "qu'ils, elles " & vbTab}
        condit = ""
        For pos = 0 To 5
            condit = condit & tabconj(pos) & vbTab & tabterm(pos) & vbNewLine
        Next
        Conjugaison.Text = condit
        pos = 1
        Do While pos <> 0
            pos = InStr((pos + 1), Conjugaison.Text, vbLf)
            If pos = 0 Then
                Exit Do
            End If
            ' Takes the eight characters immediately preceding the line feed, one wider than the
            ' present-tense span because of the longer endings.
            Conjugaison.Select((pos - 9), 8)
            Conjugaison.SelectionColor = Color.Red
        Loop
    End Sub

    Private Sub Passe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Passe.Click
        Dim condit As String
        Dim tabconj(), tabterm() As String
        Dim pos, lentxt, x As Integer
        tabterm = {"aie   ", "aies ", "ait    ", "ayons", "ayez ", "aient"}
        tabconj = {"que j' " & vbTab & vbTab, "que tu " & vbTab & vbTab, "qu'il, elle, on ", "que nous " & vbTab, "que vous " & vbTab, "qu'ils, elles " & vbTab}
        condit = ""
        For pos = 0 To 5
            ' The participle is read from participe.Text on every click, so the table reflects
            ' whatever is typed at the moment the button is pressed.
            condit = condit & tabconj(pos) & vbTab & tabterm(pos) & vbTab & participe.Text & vbNewLine
        Next
        Conjugaison.Text = condit
        pos = 1
        For x = 0 To 5
            ' Each search starts just after the previous match, so identical forms land on
            ' successive lines rather than the first one repeatedly; the 1-based InStr result is
            ' turned into a 0-based start with pos - 1.
            pos = InStr((pos + 1), Conjugaison.Text, tabterm(x))
            lentxt = tabterm(x).Length
            Conjugaison.Select((pos - 1), lentxt)
            Conjugaison.SelectionColor = Color.Blue
        Next
    End Sub

    Private Sub PlusParfait_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PlusParfait.Click
        Dim condit As String
        Dim tabconj(), tabterm() As String
        Dim pos, lentxt, x As Integer
        tabterm = {"eusse   ", "eusses  ", "eût     ", "eussions", "eussiez ", "eussent "}
        tabconj = {"que j' " & vbTab & vbTab, "que tu " & vbTab & vbTab, "qu'il, elle, on ", "que nous " & vbTab, "que vous " & vbTab, "qu'ils, elles " & vbTab}
        condit = ""
        For pos = 0 To 5
            ' Two tabs before the participle leave room for the wider eight-character auxiliary.
            condit = condit & tabconj(pos) & vbTab & tabterm(pos) & vbTab & vbTab & participe.Text & vbNewLine
        Next
        Conjugaison.Text = condit
        pos = 1
        For x = 0 To 5
            pos = InStr((pos + 1), Conjugaison.Text, tabterm(x))
            lentxt = tabterm(x).Length
            Conjugaison.Select((pos - 1), lentxt)
            Conjugaison.SelectionColor = Color.Blue
        Next
    End Sub

    Private Sub presentC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles presentC.Click
        Dim condit As String
        Dim tabconj(), tabterm() As String
        Dim pos As Integer
        ' All six forms are eight characters, matching the eight-character red selection below.
        tabterm = {"serais  ", "serais  ", "serait  ", "serions ", "seriez  ", "seraient"}
        tabconj = {"je " & vbTab & vbTab, "tu " & vbTab & vbTab, "il, elle, on ", "nous " & vbTab, "vous " & vbTab, "ils, elles " & vbTab}
        condit = ""
        For pos = 0 To 5
            condit = condit & tabconj(pos) & vbTab & tabterm(pos) & vbNewLine
        Next
        Conjugaison.Text = condit
        pos = 1
        Do While pos <> 0
            pos = InStr((pos + 1), Conjugaison.Text, vbLf)
            If pos = 0 Then
                Exit Do
            End If
            Conjugaison.Select((pos - 9), 8)
            Conjugaison.SelectionColor = Color.Red
        Loop
    End Sub

    Private Sub PasseC1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseC1.Click
        Dim condit As String
        Dim tabconj(), tabterm() As String
        Dim pos, lentxt, x As Integer
        ' "aurais  " appears twice, and the sequential search below relies on that: the first
        ' search finds line one, and the second, starting past it, finds line two.
        tabterm = {"aurais  ", "aurais  ", "aurait  ", "aurions ", "auriez  ", "auraient"}
        tabconj = {"j' " & vbTab & vbTab, "tu " & vbTab & vbTab, "il, elle, on ", "nous " & vbTab, "vous " & vbTab, "ils, elles " & vbTab}
        condit = ""
        For pos = 0 To 5
            condit = condit & tabconj(pos) & vbTab & tabterm(pos) & vbTab & participe.Text & vbNewLine
        Next
        Conjugaison.Text = condit
        pos = 1
        For x = 0 To 5
            pos = InStr((pos + 1), Conjugaison.Text, tabterm(x))
            lentxt = tabterm(x).Length
            Conjugaison.Select((pos - 1), lentxt)
            Conjugaison.SelectionColor = Color.Blue
        Next
    End Sub

    Private Sub PasseC2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasseC2.Click
        Dim condit As String
        Dim tabconj(), tabterm() As String
        Dim pos, lentxt, x As Integer
        tabterm = {"eusse   ", "eusses ", "eût     ", "eussions", "eussiez", "eussent "}
        tabconj = {"j' " & vbTab & vbTab, "tu " & vbTab & vbTab, "il, elle, on ", "nous " & vbTab, "vous " & vbTab, "ils, elles " & vbTab}
        condit = ""
        For pos = 0 To 5
            condit = condit & tabconj(pos) & vbTab & tabterm(pos) & vbTab & vbTab & participe.Text & vbNewLine
        Next
        Conjugaison.Text = condit
        pos = 1
        For x = 0 To 5
            pos = InStr((pos + 1), Conjugaison.Text, tabterm(x))
            lentxt = tabterm(x).Length
            Conjugaison.Select((pos - 1), lentxt)
            Conjugaison.SelectionColor = Color.Blue
        Next
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Closes the AuxiliaireEtre form as well as this one, so both windows go away together.
        AuxiliaireEtre.Close()
        Me.Close()
    End Sub
End Class
