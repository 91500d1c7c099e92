Public Class EspacementMots
    Private texte As String
    ''' <summary>
    ''' Checks the radio button matching the stored choice; a value outside 1 to 4 leaves none
    ''' checked. Saving as default starts ticked.
    ''' </summary>
    Private Sub EspacementMots_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Select Case VariablesGlobales.EspacementMot
            Case 1
                RadioButton1.Checked = True
            Case 2
                RadioButton2.Checked = True
            Case 3
                RadioButton3.Checked = True
            Case 4
                RadioButton4.Checked = True
        End Select
        CheckBoxDefault.Checked = True
    End Sub
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        'Modifie les espacements entre les mots du document texte (@mlb@)
        Dim echo As Boolean
        Dim echocar As Boolean
        echo = VariablesGlobales.EchoOn
        echocar = VariablesGlobales.EchocaracOn
        If VariablesGlobales.EchoOn = True Then VariablesGlobales.EchoOn = False
        If VariablesGlobales.EchocaracOn = True Then VariablesGlobales.EchocaracOn = False

        Dim marqueur, lgtext As Integer
        Dim ech As String = "@mlb@"
        ' Index k holds k spaces; index 0 is an empty string, which the replacement loops never
        ' use.
        Dim MT(4) As String

        MT(0) = ""
        MT(1) = " "
        MT(2) = "  "
        MT(3) = "   "
        MT(4) = "    "
        Dim PosFin As Integer
        Dim FindOptions As RichTextBoxFinds
        FindOptions = RichTextBoxFinds.None
        Dim k As Integer
        ' Longest runs are replaced first so that a run of four spaces becomes one marker rather
        ' than four. For example, six spaces become one marker for the first four, then one for
        ' the remaining two, and end up as twice the chosen spacing.
        For k = 4 To 1 Step -1
            'Remplace les espaces multiples par des @mlb@
            Editeur.RichTextBox1.Select(0, 0)
            marqueur = 0
            ' &HFFFFFFFF is the Integer -1 that Find returns when nothing is found, so the loop
            ' stops once no match remains after the current selection.
            Do While marqueur <> &HFFFFFFFF
                PosFin = Editeur.RichTextBox1.SelectionStart() + Editeur.RichTextBox1.SelectionLength
                lgtext = Editeur.RichTextBox1.TextLength
                marqueur = Editeur.RichTextBox1.Find(MT(k), PosFin, lgtext, FindOptions)
                If marqueur <> &HFFFFFFFF Then 'marqueur=-1 n'a pas été trouvé
                    Editeur.RichTextBox1.Select(marqueur, MT(k).Length)
                    Editeur.RichTextBox1.SelectedText = ech
                    ' Selecting the inserted marker makes the next PosFin equal marqueur + 5. The
                    ' search then resumes after the insertion. The marker has no spaces, so it can
                    ' never match again.
                    Editeur.RichTextBox1.Select(marqueur, ech.Length)
                End If
            Loop
        Next
        ' Resets the selection so the second pass searches from the start of the text.
        Editeur.RichTextBox1.Select(0, 0)
        'remplace tous les evech par l'espace choisi
        marqueur = 0

        If RadioButton1.Checked = True Then
            Do While marqueur <> &HFFFFFFFF
                'reponse doit être différent de -1 dans le Do...Loop traite tout le texte
                PosFin = Editeur.RichTextBox1.SelectionStart() + Editeur.RichTextBox1.SelectionLength
                lgtext = Editeur.RichTextBox1.TextLength
                marqueur = Editeur.RichTextBox1.Find(ech, PosFin, lgtext, FindOptions)
                If marqueur <> &HFFFFFFFF Then 'marqueur=-1 n'a pas été trouvé
                    Editeur.RichTextBox1.Select(marqueur, ech.Length)
                    Editeur.RichTextBox1.SelectedText = MT(1)
                    ' As in the first pass, selecting what was inserted moves the next search past
                    ' the new spaces.
                    Editeur.RichTextBox1.Select(marqueur, MT(1).Length)
                End If
            Loop
        End If
        If RadioButton2.Checked = True Then
            Do While marqueur <> &HFFFFFFFF
                'reponse doit être différent de -1 dans le Do...Loop traite tout le texte
                PosFin = Editeur.RichTextBox1.SelectionStart() + Editeur.RichTextBox1.SelectionLength
                lgtext = Editeur.RichTextBox1.TextLength
                marqueur = Editeur.RichTextBox1.Find(ech, PosFin, lgtext, FindOptions)
                If marqueur <> &HFFFFFFFF Then 'marqueur=-1 n'a pas été trouvé
                    Editeur.RichTextBox1.Select(marqueur, ech.Length)
                    Editeur.RichTextBox1.SelectedText = MT(2)
                    Editeur.RichTextBox1.Select(marqueur, MT(2).Length)
                End If
            Loop
        End If
        If RadioButton3.Checked = True Then
            Do While marqueur <> &HFFFFFFFF
                'reponse doit être différent de -1 dans le Do...Loop traite tout le texte
                PosFin = Editeur.RichTextBox1.SelectionStart() + Editeur.RichTextBox1.SelectionLength
                lgtext = Editeur.RichTextBox1.TextLength
                marqueur = Editeur.RichTextBox1.Find(ech, PosFin, lgtext, FindOptions)
                If marqueur <> &HFFFFFFFF Then 'marqueur=-1 n'a pas été trouvé
                    Editeur.RichTextBox1.Select(marqueur, ech.Length)
                    Editeur.RichTextBox1.SelectedText = MT(3)
                    Editeur.RichTextBox1.Select(marqueur, MT(3).Length)
                End If
            Loop
        End If
        If RadioButton4.Checked = True Then
            Do While marqueur <> &HFFFFFFFF
                'reponse doit être différent de -1 dans le Do...Loop traite tout le texte
                PosFin = Editeur.RichTextBox1.SelectionStart() + Editeur.RichTextBox1.SelectionLength
                lgtext = Editeur.RichTextBox1.TextLength
                marqueur = Editeur.RichTextBox1.Find(ech, PosFin, lgtext, FindOptions)
                If marqueur <> &HFFFFFFFF Then 'marqueur=-1 n'a pas été trouvé
                    Editeur.RichTextBox1.Select(marqueur, ech.Length)
                    Editeur.RichTextBox1.SelectedText = MT(4)
                    Editeur.RichTextBox1.Select(marqueur, MT(4).Length)
                End If
            Loop
        End If
        ' Leaves the caret at the end of the text with nothing selected.
        Editeur.RichTextBox1.Select(Editeur.RichTextBox1.Text.Length, 0)
        If CheckBoxDefault.Checked = True Then
            If RadioButton1.Checked = True Then
                VariablesGlobales.EspacementMot = 1
            End If
            If RadioButton2.Checked = True Then
                VariablesGlobales.EspacementMot = 2
            End If
            If RadioButton3.Checked = True Then
                VariablesGlobales.EspacementMot = 3
            End If
            If RadioButton4.Checked = True Then
                VariablesGlobales.EspacementMot = 4
            End If
            ' Espace is taken from MT at the index one below the saved choice.
            VariablesGlobales.Espace = MT(VariablesGlobales.EspacementMot - 1)
        End If
        VariablesGlobales.EchoOn = echo
        VariablesGlobales.EchocaracOn = echocar
        ' Setting DialogResult lets a caller using ShowDialog know the text was changed.
        DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub
End Class
