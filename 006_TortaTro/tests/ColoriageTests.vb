''' <summary>Colouring of sounds, blends and syllables on words that once stopped it or shifted it.</summary>
Public Class ColoriageTests

    ''' <summary>"tous" as the last word has no next word to look at for its silent s.</summary>
    <Fact>
    Public Sub TousEnFinDeTexte()
        Run(Sub()
                Texte("ils sont tous")
                Repondre(Of Global.TortaTro.phoneme)(Sub(f)
                                                         f.CheckBoxMuette.Checked = True
                                                         f.OK_Button.PerformClick()
                                                     End Sub)
                Formes.Editeur.BoutonSons.PerformClick()
                Formes.phoneme.CheckBoxMuette.Checked = False
                Dim muette = Formes.phoneme.CouleurMuette.BackColor.ToArgb
                Assert.Equal(muette, Couleur(7).ToArgb)
                Assert.NotEqual(muette, Couleur(12).ToArgb)
            End Sub)
    End Sub

    ''' <summary>A word after a quotation mark, with a doubled l right after its first vowel.</summary>
    <Fact>
    Public Sub SyllabesApresUnGuillemetDroit()
        Run(Sub()
                Texte("il dit ""allons""")
                Formes.Editeur.BoutonSyllabes.PerformClick()
                Assert.NotEqual(Color.Black.ToArgb, Couleur(8).ToArgb)
            End Sub)
    End Sub

    ''' <summary>While typing, the second part of a hyphenated word is coloured where it stands.</summary>
    <Fact>
    Public Sub SyllabesDUnMotComposeEnCoursDeFrappe()
        Run(Sub()
                Global.TortaTro.SyllabeCF = 1
                Formes.Editeur.RichTextBox1.Focus()
                SendKeys.SendWait("le chou-fleur ")
                Attendre()
                Assert.Equal("le chou-fleur ", Formes.Editeur.RichTextBox1.Text)
                Assert.Equal(Color.Black.ToArgb, Couleur(0).ToArgb)
                Assert.NotEqual(Color.Black.ToArgb, Couleur(8).ToArgb)
            End Sub)
    End Sub

    ''' <summary>A blend or a sound whose letters carry two fonts is still set in bold and coloured.</summary>
    <Fact>
    Public Sub LettresEnDeuxPolicesColorees()
        Run(Sub()
                Texte("arbre loup")
                With Formes.Editeur.RichTextBox1
                    For Each k In {2, 7}
                        .Select(k, 1)
                        .SelectionFont = New Font(FontFamily.GenericMonospace, .Font.Size)
                    Next
                End With
                Repondre(Of Global.TortaTro.Phoneme2)(Sub(f)
                                                          f.CheckBoxBR.Checked = True
                                                          f.OK_Button.PerformClick()
                                                      End Sub)
                Formes.Editeur.BoutonGroupes.PerformClick()
                Repondre(Of Global.TortaTro.phoneme)(Sub(f)
                                                         f.CheckBoxOu.Checked = True
                                                         f.OK_Button.PerformClick()
                                                     End Sub)
                Formes.Editeur.BoutonSons.PerformClick()
                Formes.Phoneme2.CheckBoxBR.Checked = False
                Formes.phoneme.CheckBoxOu.Checked = False
                Assert.Equal(Formes.Phoneme2.CouleurBR.BackColor.ToArgb, Couleur(3).ToArgb)
                Assert.Equal(Formes.phoneme.CouleurOU.BackColor.ToArgb, Couleur(8).ToArgb)
                Assert.False(Global.TortaTro.SuspendreEchoCar)
            End Sub)
    End Sub

End Class
