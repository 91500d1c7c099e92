''' <summary>
''' Highlights letters in the editor's rich text box according to the options checked on the
''' BtLettres form. traitementLettres scans the text with regular expressions in up to three passes
''' (all vowels, all consonants, then a custom set of chosen letters) and hands each match position
''' to colorierL. colorierL selects that span, applies bold and/or underline and the pass colour,
''' then collapses the selection. The passes run in that order, so a later pass overwrites the
''' colour an earlier one gave the same character. SyllabeCF is zeroed while the work runs and
''' restored afterwards, and SuspendreEchoCar is raised around each selection change.
''' </summary>
Module ColorierLettres

    Public Sub traitementLettres()

        Dim regex As String
        Dim i As Integer
        Dim M As Text.RegularExpressions.Match

        ' Keep the caller's SyllabeCF value so it can be put back at the end; it is held at 0
        ' while the colouring runs.
        Dim SyllabeEtatEncours = SyllabeCF

        SyllabeCF = 0

        Dim texte As String = Editeur.RichTextBox1.Text

        ' The lowercase copy is searched, but each match index is applied directly to the
        ' control's Text, so positions rely on the copy keeping the same length as the original.
        texte = texte.ToLower

        If BtLettres.voyelles.Checked Then
            ' Each alternative is a single character, so every match has length 1, which is why
            ' colorierL is called with 1. Accented vowels are listed explicitly, and y counts as a
            ' vowel here while the consonant list omits it.
            regex = "a|à|â|e|i|ï|o|ô|u|ù|û|é|è|ê|ë|y"
            M = System.Text.RegularExpressions.Regex.Match(texte, regex, Text.RegularExpressions.RegexOptions.IgnoreCase)
            ' NextMatch resumes after the previous match, so each character of the text is visited
            ' at most once per pass.
            Do While M.Success
                colorierL(M.Index, 1, BtLettres.CouleurVoyelles.BackColor)
                M = M.NextMatch
            Loop
        End If

        ' Runs after the vowel pass; the two character sets do not overlap, so neither pass
        ' overrides the other.
        If BtLettres.Consonnes.Checked Then
            regex = "b|c|ç|d|f|g|h|j|k|l|m|n|p|q|r|s|t|v|w|x|z"
            M = System.Text.RegularExpressions.Regex.Match(texte, regex, Text.RegularExpressions.RegexOptions.IgnoreCase)
            Do While M.Success
                colorierL(M.Index, 1, BtLettres.CouleurConsonnes.BackColor)
                M = M.NextMatch
            Loop
        End If


        ' Custom pass: regex is built as an alternation of the checked letters, and i records
        ' whether a first alternative has been written, so the separator | is only added before
        ' later ones. Example: with A and C checked the pattern becomes a|à|â|c|ç.
        regex = ""
        i = 0

        If BtLettres.LettreA.Checked Then
            If i = 0 Then
                regex = "a|à|â"
                i = 1
            Else
                regex = "|a|à|â"
            End If
        End If
        If BtLettres.LettreB.Checked Then
            If i = 0 Then
                regex &= "b"
                i = 1
            Else
                regex &= "|b"
            End If
        End If
        If BtLettres.LettreC.Checked Then
            If i = 0 Then
                regex &= "c|ç"
                i = 1
            Else
                regex &= "|c|ç"
            End If
        End If
        If BtLettres.LettreD.Checked Then
            If i = 0 Then
                regex &= "d"
                i = 1
            Else
                regex &= "|d"
            End If
        End If
        If BtLettres.LettreE.Checked Then
            If i = 0 Then
                regex &= "e"
                i = 1
            Else
                regex &= "|e"
            End If
        End If
        If BtLettres.LettreF.Checked Then
            If i = 0 Then
                regex &= "f"
                i = 1
            Else
                regex &= "|f"
            End If
        End If
        If BtLettres.LettreG.Checked Then
            If i = 0 Then
                regex &= "g"
                i = 1
            Else
                regex &= "|g"
            End If
        End If
        If BtLettres.LettreH.Checked Then
            If i = 0 Then
                regex &= "h"
                i = 1
            Else
                regex &= "|h"
            End If
        End If
        If BtLettres.LettreI.Checked Then
            If i = 0 Then
                regex &= "i|ï"
                i = 1
            Else
                regex &= "|i|ï"
            End If
        End If
        If BtLettres.LettreJ.Checked Then
            If i = 0 Then
                regex &= "j"
                i = 1
            Else
                regex &= "|j"
            End If
        End If
        If BtLettres.LettreK.Checked Then
            If i = 0 Then
                regex &= "k"
                i = 1
            Else
                regex &= "|k"
            End If
        End If
        If BtLettres.LettreL.Checked Then
            If i = 0 Then
                regex &= "l"
                i = 1
            Else
                regex &= "|l"
            End If
        End If
        If BtLettres.LettreM.Checked Then
            If i = 0 Then
                regex &= "m"
                i = 1
            Else
                regex &= "|m"
            End If
        End If
        If BtLettres.LettreN.Checked Then
            If i = 0 Then
                regex &= "n"
                i = 1
            Else
                regex &= "|n"
            End If
        End If
        If BtLettres.LettreO.Checked Then
            If i = 0 Then
                regex &= "o|ô"
                i = 1
            Else
                regex &= "|o|ô"
            End If
        End If
        If BtLettres.LettreP.Checked Then
            If i = 0 Then
                regex &= "p"
                i = 1
            Else
                regex &= "|p"
            End If
        End If
        If BtLettres.LettreQ.Checked Then
            If i = 0 Then
                regex &= "q"
                i = 1
            Else
                regex &= "|q"
            End If
        End If
        If BtLettres.LettreR.Checked Then
            If i = 0 Then
                regex &= "r"
                i = 1
            Else
                regex &= "|r"
            End If
        End If
        If BtLettres.LettreS.Checked Then
            If i = 0 Then
                regex &= "s"
                i = 1
            Else
                regex &= "|s"
            End If
        End If
        If BtLettres.LettreT.Checked Then
            If i = 0 Then
                regex &= "t"
                i = 1
            Else
                regex &= "|t"
            End If
        End If
        If BtLettres.LettreU.Checked Then
            If i = 0 Then
                regex &= "u|ù|û"
                i = 1
            Else
                regex &= "|u|ù|û"
            End If
        End If
        If BtLettres.LettreV.Checked Then
            If i = 0 Then
                regex &= "v"
                i = 1
            Else
                regex &= "|v"
            End If
        End If
        If BtLettres.LettreW.Checked Then
            If i = 0 Then
                regex &= "w"
                i = 1
            Else
                regex &= "|w"
            End If
        End If
        If BtLettres.LettreX.Checked Then
            If i = 0 Then
                regex &= "x"
                i = 1
            Else
                regex &= "|x"
            End If
        End If
        If BtLettres.LettreY.Checked Then
            If i = 0 Then
                regex &= "y"
                i = 1
            Else
                regex &= "|y"
            End If
        End If
        If BtLettres.LettreZ.Checked Then
            If i = 0 Then
                regex &= "z"
                i = 1
            Else
                regex &= "|z"
            End If
        End If

        ' LettreET adds the accented e forms, which the LettreE box does not include.
        If BtLettres.LettreET.Checked Then
            If i = 0 Then
                regex &= "é|è|ê|ë"
                i = 1
            Else
                regex &= "|é|è|ê|ë"
            End If
        End If

        ' With no letter box checked the pattern stays empty and the pass is skipped; an empty
        ' pattern would otherwise match at every position.
        If regex <> "" Then

            M = System.Text.RegularExpressions.Regex.Match(texte, regex, Text.RegularExpressions.RegexOptions.IgnoreCase)
            Do While M.Success
                ' Because this pass runs last, its colour replaces any vowel or consonant colour
                ' already on the same character. For example, an a ends up in CouleurLettres when
                ' both voyelles and LettreA are checked.
                colorierL(M.Index, 1, BtLettres.CouleurLettres.BackColor)
                M = M.NextMatch
            Loop
        End If

        ' Restore the saved value. When it is 1, the caret is moved to the end of the text with
        ' nothing selected, since colorierL leaves it at the last coloured position.
        SyllabeCF = SyllabeEtatEncours

        If SyllabeCF = 1 Then
            Editeur.RichTextBox1.SelectionStart = Editeur.RichTextBox1.Text.Length
            Editeur.RichTextBox1.SelectionLength = 0
        End If


    End Sub

    ''' <summary>
    ''' Selects tailleson characters starting at debut, restyles them from the option boxes, then
    ''' collapses the selection. SuspendreEchoCar is raised for the duration and lowered on exit.
    ''' </summary>
    Public Sub colorierL(ByVal debut As Integer, ByVal tailleson As Integer, ByVal couleur As System.Drawing.Color)
        'sub coloriant une lettre

        SuspendreEchoCar = True

        With Editeur.RichTextBox1

            .SelectionStart = debut
            .SelectionLength = tailleson
            ' The three tests are mutually exclusive; with neither gras nor souligne checked the
            ' font is left unchanged. New Font with a style sets exactly that style, so other
            ' styles already on the selection are replaced.
            If BtLettres.gras.Checked = True And BtLettres.souligne.Checked = False Then
                .SelectionFont = New Font(.SelectionFont, FontStyle.Bold)
            End If
            If BtLettres.souligne.Checked = True And BtLettres.gras.Checked = False Then
                .SelectionFont = New Font(.SelectionFont, FontStyle.Underline)
            End If
            If BtLettres.souligne.Checked = True And BtLettres.gras.Checked = True Then
                .SelectionFont = New Font(.SelectionFont, FontStyle.Bold Or FontStyle.Underline)
            End If
            ' The colour is applied only when col is checked, so bold or underline styling can run
            ' without recolouring.
            If BtLettres.col.Checked = True Then
                .SelectionColor = couleur
            End If
            ' Collapsing the selection leaves the caret at debut so the highlighted character does
            ' not stay selected.
            .SelectionLength = 0
        End With

        SuspendreEchoCar = False

    End Sub

End Module
