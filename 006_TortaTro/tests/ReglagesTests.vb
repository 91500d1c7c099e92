''' <summary>Settings dialogs keep what the user had unless the user changes it.</summary>
Public Class ReglagesTests

    ''' <summary>A background turned off stays off when the voice dialog opens; a click on Oui turns it on.</summary>
    <Fact>
    Public Sub FondDeLectureGardeALOuvertureDeConfigurer()
        Run(Sub()
                Global.TortaTro.fond = False
                ' Dropping the default instance makes the next access build a new ConfigurerVoix,
                ' so its radio buttons must come from the global and not from a form left over
                ' from an earlier test.
                Formes.ConfigurerVoix = Nothing
                Formes.Editeur.BoutonSon.PerformClick()
                Repondre(Of Global.TortaTro.ConfigurerVoix)(Sub(f)
                                                                ' No is ticked when the dialog opens because fond is
                                                                ' False, and OK with no change must keep it False.
                                                                Assert.True(f.FondN.Checked)
                                                                f.OK_Button.PerformClick()
                                                            End Sub)
                Formes.Son.ToolStripButtonConfigurer.PerformClick()
                Assert.False(Global.TortaTro.fond)
                Repondre(Of Global.TortaTro.ConfigurerVoix)(Sub(f)
                                                                f.FondO.Checked = True
                                                                f.OK_Button.PerformClick()
                                                            End Sub)
                Formes.Son.ToolStripButtonConfigurer.PerformClick()
                Assert.True(Global.TortaTro.fond)
            End Sub)
    End Sub

    ''' <summary>
    ''' A colour picker cancelled leaves the swatch as it was, in Preference, Phoneme2 and phoneme;
    ''' Preference's Cancel leaves the syllable box's setting as it was.
    ''' </summary>
    <Fact>
    Public Sub CouleurAnnuleeEtPreferenceAnnuleeGardentLesReglages()
        Run(Sub()
                ' The colour picker appears as a DialogForm whose Cancel is its CancelButton; this
                ' answer must be armed inside each dialog's answer before the swatch is clicked,
                ' since that click blocks until the picker closes.
                Dim annulerCouleur = Sub() Repondre(Of Form)(Sub(d) CType(d.CancelButton, Button).PerformClick(), "DialogForm")
                Repondre(Of Global.TortaTro.Preference)(Sub(f)
                                                            annulerCouleur()
                                                            f.CouleurSyllabe1.PerformClick()
                                                            f.OK_Button.PerformClick()
                                                        End Sub)
                Formes.Editeur.BoutonPreferences.PerformClick()
                ' Blue is the default first syllable colour, so its presence after OK shows the
                ' cancelled picker left the swatch untouched.
                Assert.Equal(Color.Blue.ToArgb, Global.TortaTro.Syllabe1Defaut.ToArgb)
                Repondre(Of Global.TortaTro.Preference)(Sub(f)
                                                            ' Ticking colouring while typing and then cancelling
                                                            ' must leave SyllabeCF at 0, its value on a fresh
                                                            ' start.
                                                            f.colorierSyl.Checked = True
                                                            f.Cancel_Button.PerformClick()
                                                        End Sub)
                Formes.Editeur.BoutonPreferences.PerformClick()
                Assert.Equal(0, Global.TortaTro.SyllabeCF)

                ' Both swatches are read beforehand, because the cancel paths of Phoneme2 and
                ' phoneme must leave them as they were, whatever colour they started with.
                Dim avant = {Formes.Phoneme2.CouleurBR.BackColor.ToArgb, Formes.phoneme.CouleurA.BackColor.ToArgb}
                Repondre(Of Global.TortaTro.Phoneme2)(Sub(f)
                                                          annulerCouleur()
                                                          f.CouleurBR.PerformClick()
                                                          f.Cancel_Button.PerformClick()
                                                      End Sub)
                Formes.Editeur.BoutonGroupes.PerformClick()
                Repondre(Of Global.TortaTro.phoneme)(Sub(f)
                                                         annulerCouleur()
                                                         f.CouleurA.PerformClick()
                                                         f.Cancel_Button.PerformClick()
                                                     End Sub)
                Formes.Editeur.BoutonSons.PerformClick()
                Assert.Equal(avant, {Formes.Phoneme2.CouleurBR.BackColor.ToArgb, Formes.phoneme.CouleurA.BackColor.ToArgb})
            End Sub)
    End Sub

    ''' <summary>Replace All after Find Next also replaces the match found and the text before it.</summary>
    <Fact>
    Public Sub RemplacerToutApresChercherSuivant()
        Run(Sub()
                Texte("un chat et un chien")
                Formes.Editeur.BoutonRemplacer.PerformClick()
                Formes.ChercherRemplacerDG.txtSearchWord.Text = "un"
                Formes.ChercherRemplacerDG.txtSearchReplace.Text = "le"
                ' Find Next first selects the "un" at 0, so Replace All begins with a match
                ' already selected and must still change both occurrences.
                Formes.ChercherRemplacerDG.bttnFindNext.PerformClick()
                Formes.ChercherRemplacerDG.bttnReplaceAll.PerformClick()
                Assert.Equal("le chat et le chien", Formes.Editeur.RichTextBox1.Text)
            End Sub)
    End Sub

End Class
