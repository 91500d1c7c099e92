Imports System.IO.Compression

''' <summary>One test a job of the editor's tool strips, through the dialogs as the editor opens them.</summary>
Public Class EditeurTests

    <Fact>
    Public Sub LettresColoreesApresOK()
        Run(Sub()
                ' "papa" has consonants at 0 and 2 and vowels at 1 and 3, so position 1 checks the
                ' vowel colour and position 0 checks that consonants stay black.
                Texte("papa")
                ' The answer is armed before the button click because the click opens BtLettres
                ' modally and does not return until it closes; Repondre's timer then fires inside
                ' the dialog's own message loop, ticks the vowels box and confirms.
                Repondre(Of Global.TortaTro.BtLettres)(Sub(f)
                                                           f.voyelles.Checked = True
                                                           f.OK_Button.PerformClick()
                                                       End Sub)
                Formes.Editeur.BoutonLettres.PerformClick()
                Assert.Equal(Formes.BtLettres.CouleurVoyelles.BackColor.ToArgb, Couleur(1).ToArgb)
                Assert.Equal(Color.Black.ToArgb, Couleur(0).ToArgb)
            End Sub)
    End Sub

    <Fact>
    Public Sub SonOuColoreDansLoup()
        Run(Sub()
                ' "loup" is l-o-u-p, so ou covers positions 1 and 2, and the l and p around it
                ' must stay black, which shows the colour stops exactly at the edges of the sound.
                Texte("loup")
                Repondre(Of Global.TortaTro.phoneme)(Sub(f)
                                                         f.CheckBoxOu.Checked = True
                                                         f.OK_Button.PerformClick()
                                                     End Sub)
                Formes.Editeur.BoutonSons.PerformClick()
                Dim rouge = Formes.phoneme.CouleurOU.BackColor.ToArgb
                Assert.Equal({Color.Black.ToArgb, rouge, rouge, Color.Black.ToArgb}, {Couleur(0).ToArgb, Couleur(1).ToArgb, Couleur(2).ToArgb, Couleur(3).ToArgb})
            End Sub)
    End Sub

    ''' <summary>Silent letters ticked on the sound dialog take its silent-letter colour, the others stay.</summary>
    <Fact>
    Public Sub LettresMuettesColorees()
        Run(Sub()
                ' In "doigt" the letters at 2, 3 and 4 are i, g and t: the i belongs to a sounded
                ' part and stays black, while g and t are the silent ones.
                Texte("doigt")
                Repondre(Of Global.TortaTro.phoneme)(Sub(f)
                                                         f.CheckBoxMuette.Checked = True
                                                         f.OK_Button.PerformClick()
                                                     End Sub)
                Formes.Editeur.BoutonSons.PerformClick()
                Dim muette = Formes.phoneme.CouleurMuette.BackColor.ToArgb
                Assert.Equal({Color.Black.ToArgb, muette, muette}, {Couleur(2).ToArgb, Couleur(3).ToArgb, Couleur(4).ToArgb})
            End Sub)
    End Sub

    <Fact>
    Public Sub GroupeDeConsonnesColore()
        Run(Sub()
                ' In "arbre" the r at 1 closes the first syllable and stays black, and the blend
                ' br is the b at 2 and the r at 3.
                Texte("arbre")
                Repondre(Of Global.TortaTro.Phoneme2)(Sub(f)
                                                          f.CheckBoxBR.Checked = True
                                                          f.OK_Button.PerformClick()
                                                      End Sub)
                Formes.Editeur.BoutonGroupes.PerformClick()
                Dim couleurBR = Formes.Phoneme2.CouleurBR.BackColor.ToArgb
                Assert.Equal({Color.Black.ToArgb, couleurBR, couleurBR}, {Couleur(1).ToArgb, Couleur(2).ToArgb, Couleur(3).ToArgb})
            End Sub)
    End Sub

    ''' <summary>Slip: the silent-letter colour chosen on Phoneme2 (kept in MuettesDefaut) is the one used.</summary>
    <Fact>
    Public Sub MuettesDesGroupesALaCouleurDePhoneme2()
        Run(Sub()
                Texte("doigt")
                Global.TortaTro.MuettesDefaut = Color.Green
                Repondre(Of Global.TortaTro.Phoneme2)(Sub(f)
                                                          f.CheckBoxMuette.Checked = True
                                                          f.OK_Button.PerformClick()
                                                      End Sub)
                Formes.Editeur.BoutonGroupes.PerformClick()
                ' Position 3 is the silent g of "doigt"; the colour comes from the global set
                ' above, not from a swatch on the dialog.
                Assert.Equal(Color.Green.ToArgb, Couleur(3).ToArgb)
            End Sub)
    End Sub

    <Fact>
    Public Sub SyllabesDeChocolatEnAlternance()
        Run(Sub()
                Texte("chocolat")
                Formes.Editeur.BoutonSyllabes.PerformClick()
                ' "chocolat" splits as cho (0 to 2), co (3 to 4) and lat (5 to 7): positions 0 and
                ' 2 share a colour, co takes the other one and lat returns to the first, so two
                ' colours alternate, one of them blue or red.
                Dim cho = Couleur(0), co = Couleur(3), lat = Couleur(5)
                Assert.Equal(Couleur(2), cho)
                Assert.NotEqual(cho, co)
                Assert.Equal(cho, lat)
                Assert.Contains(co.ToArgb, {Color.Blue.ToArgb, Color.Red.ToArgb})
            End Sub)
    End Sub

    ''' <summary>The shipped list of function words is loaded, and those words keep their colour.</summary>
    <Fact>
    Public Sub MotsOutilsNonColoresParLesSyllabes()
        Run(Sub()
                ' "le" is in the shipped list that Run copies into the working folder, so its l at
                ' 0 stays black while the c at 3 opens the first syllable of chocolat.
                Texte("le chocolat")
                Formes.Editeur.BoutonSyllabes.PerformClick()
                Assert.Equal(Color.Black.ToArgb, Couleur(0).ToArgb)
                Assert.NotEqual(Color.Black.ToArgb, Couleur(3).ToArgb)
            End Sub)
    End Sub

    <Fact>
    Public Sub SetUpMotsOutilAjouteUnMotEtLEnregistre()
        Run(Sub()
                Repondre(Of Global.TortaTro.SetUpMotsOutil)(Sub(f)
                                                                f.TextBoxAjouterMot.Text = "chat"
                                                                f.ButtonAjouterMot.PerformClick()
                                                                f.OK_Button.PerformClick()
                                                            End Sub)
                Formes.Editeur.BoutonMotsOutils.PerformClick()
                ' Finding "le" as well shows the new word is added to the list already loaded
                ' rather than replacing it, and the file checked next is the copy in the test's
                ' working folder.
                Assert.Contains("chat", Global.TortaTro.Syllabe.liste_outils)
                Assert.Contains("le", Global.TortaTro.Syllabe.liste_outils)
                Assert.Contains("chat", IO.File.ReadAllLines("MotsOutils.txt"))
                ' Once "chat" is in the list, syllable colouring treats it as a function word and
                ' leaves it black.
                Texte("chat")
                Formes.Editeur.BoutonSyllabes.PerformClick()
                Assert.Equal(Color.Black.ToArgb, Couleur(0).ToArgb)
            End Sub)
    End Sub

    ''' <summary>Preference's OK saves the preferences; a restarted editor loads them back.</summary>
    <Fact>
    Public Sub PreferencesEnregistreesEtRelues()
        Run(Sub()
                Repondre(Of Global.TortaTro.Preference)(Sub(f)
                                                            f.CouleurSyllabe1.BackColor = Color.Green
                                                            f.LabelTaille.Text = "15"
                                                            f.OK_Button.PerformClick()
                                                        End Sub)
                Formes.Editeur.BoutonPreferences.PerformClick()
                Formes.Editeur.Close()
                ' parametreParDefaut puts the globals back to their defaults, blue for the first
                ' syllable, so the green and the size 15 seen after Show can only have been read
                ' back from Preferences.txt, which Run deletes before each test.
                Formes.Editeur.parametreParDefaut()
                Assert.Equal(Color.Blue.ToArgb, Global.TortaTro.Syllabe1Defaut.ToArgb)
                Formes.Editeur.Show()
                Assert.Equal(Color.Green.ToArgb, Global.TortaTro.Syllabe1Defaut.ToArgb)
                Assert.Equal(15.0F, Formes.Editeur.RichTextBox1.Font.Size)
            End Sub)
    End Sub

    ''' <summary>A word spacing kept as default and a voice chosen in Configurer are saved when the editor closes.</summary>
    <Fact>
    Public Sub EspacementEtVoixEnregistresALaFermeture()
        Run(Sub()
                Repondre(Of Global.TortaTro.EspacementMots)(Sub(f)
                                                                f.RadioButton2.Checked = True
                                                                f.OK_Button.PerformClick()
                                                            End Sub)
                Formes.Editeur.BoutonEspacementMots.PerformClick()
                ' BoutonSon opens the Son form without blocking, so the voice dialog's answer can
                ' be armed after it and before the Configurer click.
                Formes.Editeur.BoutonSon.PerformClick()
                Repondre(Of Global.TortaTro.ConfigurerVoix)(Sub(f)
                                                                f.ChoixVoix.SelectedItem = "Anglais"
                                                                f.OK_Button.PerformClick()
                                                            End Sub)
                Formes.Son.ToolStripButtonConfigurer.PerformClick()
                ' Closing writes Preferences.txt, with the voice on its eleventh line and the word
                ' spacing on its fifteenth; a reset followed by Show must then read both back into
                ' the globals.
                Formes.Editeur.Close()
                Dim anglais = "Microsoft Server Speech Text to Speech Voice (en-GB, Hazel)"
                Dim lignes = IO.File.ReadAllLines("Preferences.txt")
                Assert.Equal(anglais, lignes(10))
                Assert.Equal("2", lignes(14))
                Formes.Editeur.parametreParDefaut()
                Formes.Editeur.Show()
                Assert.Equal(anglais, Global.TortaTro.Voix)
                Assert.Equal(2, Global.TortaTro.EspacementMot)
            End Sub)
    End Sub

    <Fact>
    Public Sub ParametresParDefautDepuisPreference()
        Run(Sub()
                ' Pink is set first so that LimeGreen afterwards can only come from the defaults
                ' button.
                Global.TortaTro.Ligne3Defaut = Color.Pink
                Repondre(Of Global.TortaTro.Preference)(Sub(f)
                                                            f.ParametreDefaut.PerformClick()
                                                            Assert.Equal(Color.LimeGreen, f.CouleurLigne3.BackColor)
                                                            Assert.Equal("Arial", f.LabelPolice.Text)
                                                            f.Cancel_Button.PerformClick()
                                                        End Sub)
                ' After Cancel the global still holds LimeGreen, so ParametreDefaut writes the
                ' defaults to the globals at once, not only on OK.
                Formes.Editeur.BoutonPreferences.PerformClick()
                Assert.Equal(Color.LimeGreen, Global.TortaTro.Ligne3Defaut)
            End Sub)
    End Sub

    <Fact>
    Public Sub ChercherTrouveLesOccurrencesSuivantes()
        Run(Sub()
                ' "un" occurs at 0 and 11; the first Find Next selects the one at 0 and the second
                ' the one at 11.
                Texte("un chat et un chien")
                Formes.Editeur.BoutonChercher.PerformClick()
                Formes.Chercher.txtSearchWord.Text = "un"
                Formes.Chercher.bttnFindNext.PerformClick()
                Formes.Chercher.bttnFindNext.PerformClick()
                Assert.Equal(11, Formes.Editeur.RichTextBox1.SelectionStart)
                ' The message answer is armed before the third click, which finds no further match
                ' and shows a message; the selection must stay on the last match at 11.
                FermerMessage()
                Formes.Chercher.bttnFindNext.PerformClick()
                Assert.Equal(11, Formes.Editeur.RichTextBox1.SelectionStart)
            End Sub)
    End Sub

    <Fact>
    Public Sub RemplacerTout()
        Run(Sub()
                Texte("un chat et un chien")
                Formes.Editeur.BoutonRemplacer.PerformClick()
                Formes.ChercherRemplacerDG.txtSearchWord.Text = "un"
                Formes.ChercherRemplacerDG.txtSearchReplace.Text = "le"
                Formes.ChercherRemplacerDG.bttnReplaceAll.PerformClick()
                Assert.Equal("le chat et le chien", Formes.Editeur.RichTextBox1.Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub EspacementDesMots()
        Run(Sub()
                ' The double space between chat and dort is brought to the chosen spacing as well,
                ' so each gap ends as three spaces whatever it held before, and Espace keeps the
                ' two spaces that follow a typed space.
                Texte("le chat  dort")
                Repondre(Of Global.TortaTro.EspacementMots)(Sub(f)
                                                                f.RadioButton3.Checked = True
                                                                f.OK_Button.PerformClick()
                                                            End Sub)
                Formes.Editeur.BoutonEspacementMots.PerformClick()
                Assert.Equal("le   chat   dort", Formes.Editeur.RichTextBox1.Text)
                Assert.Equal("  ", Global.TortaTro.Espace)
            End Sub)
    End Sub

    <Fact>
    Public Sub EspacementDesLignesGardeCommeDefaut()
        Run(Sub()
                Repondre(Of Global.TortaTro.EspacementLignes)(Sub(f)
                                                                  f.Interligne20.Checked = True
                                                                  f.OK_Button.PerformClick()
                                                              End Sub)
                Formes.Editeur.BoutonEspacementLignes.PerformClick()
                ' The choice is stored in EspacementLigne and is read here right after the dialog
                ' closes.
                Assert.Equal(40, Global.TortaTro.EspacementLigne)
            End Sub)
    End Sub

    <Fact>
    Public Sub PaletteColoreLaSelection()
        Run(Sub()
                Texte("papa")
                Formes.Editeur.BoutonPalette.PerformClick()
                ' Only "pa" at 0 and 1 is selected, so the a at 1 takes the palette's second
                ' syllable colour and the p at 2 must stay black.
                Formes.Editeur.RichTextBox1.Select(0, 2)
                Formes.Palette.Syllabe2.PerformClick()
                Assert.Equal(Global.TortaTro.Syllabe2Defaut.ToArgb, Couleur(1).ToArgb)
                Assert.Equal(Color.Black.ToArgb, Couleur(2).ToArgb)
            End Sub)
    End Sub

    <Fact>
    Public Sub PaletteSonReprendLesSonsCoches()
        Run(Sub()
                Texte("papa")
                ' The box is ticked on phoneme's default instance without opening the dialog;
                ' PaletteSon takes up the ticked sounds, so Son1 carries the colour of a, applied
                ' here to the a at 1.
                Formes.phoneme.CheckBoxA.Checked = True
                Formes.Editeur.BoutonPaletteSon.PerformClick()
                Formes.Editeur.RichTextBox1.Select(1, 1)
                Formes.PaletteSon.Son1.PerformClick()
                Assert.Equal(Formes.phoneme.CouleurA.BackColor.ToArgb, Couleur(1).ToArgb)
            End Sub)
    End Sub

    <Fact>
    Public Sub OuvrirUnOdt()
        Run(Sub()
                Dim chemin = IO.Path.GetFullPath("texte.odt")
                ' The file is a zip holding only content.xml; text:s must become a space and
                ' text:tab a tab, the text inside a link is kept, and TrimEnd drops whatever the
                ' editor adds after the last paragraph.
                EcrireOdt(chemin, "<text:p>Bonjour<text:s/>le<text:tab/>monde <text:a>lien</text:a> fin</text:p>")
                RepondreFichier(chemin)
                Formes.Editeur.Ouvrir.PerformClick()
                Assert.Equal("Bonjour le" & vbTab & "monde lien fin", Formes.Editeur.RichTextBox1.Text.TrimEnd())
            End Sub)
    End Sub

    <Fact>
    Public Sub EnregistrerEnRtf()
        Run(Sub()
                ' Ticks give a new file name on each run, so the dialog is never handed a file
                ' that already exists.
                Dim chemin = IO.Path.GetFullPath("texte" & Now.Ticks & ".rtf")
                Texte("chocolat")
                ' Modified is set by hand because Texte fills the box in code; after saving, the
                ' editor must clear it.
                Formes.Editeur.RichTextBox1.Modified = True
                RepondreFichier(chemin)
                Formes.Editeur.Enregistrer1.PerformClick()
                Assert.StartsWith("{\rtf", IO.File.ReadAllText(chemin))
                Assert.False(Formes.Editeur.RichTextBox1.Modified)
            End Sub)
    End Sub

    <Fact>
    Public Sub ExporterLaLectureEnWav()
        Run(Sub()
                Dim chemin = IO.Path.GetFullPath("lecture" & Now.Ticks & ".wav")
                Texte("bonjour")
                Formes.Editeur.BoutonSon.PerformClick()
                RepondreFichier(chemin)
                ' The message answer is armed before Exporter, whose click shows a message box;
                ' the RIFF header and a size over 1000 bytes show that audio was written, not just
                ' a header.
                FermerMessage()
                Formes.Son.ToolStripButtonExporter.PerformClick()
                Dim octets = IO.File.ReadAllBytes(chemin)
                Assert.Equal("RIFF", Text.Encoding.ASCII.GetString(octets, 0, 4))
                Assert.True(octets.Length > 1000)
            End Sub)
    End Sub

    ''' <summary>Reading follows the text word by word and leaves the caret after the last word read.</summary>
    <Fact>
    Public Sub LectureAVoixHaute()
        Run(Sub()
                Texte("bonjour le monde")
                Formes.Editeur.BoutonSon.PerformClick()
                Formes.Son.ToolStripButtonDemarer.PerformClick()
                Assert.True(Global.TortaTro.LectureOn)
                ' Reading only advances while messages are pumped, so the loop waits through
                ' Attendre for at most 20 seconds; "bonjour le monde" is 16 characters long, so
                ' the caret must end at its very end.
                Dim fin = Now.AddSeconds(20)
                Do While Global.TortaTro.LectureOn And Now < fin
                    Attendre(100)
                Loop
                Assert.False(Global.TortaTro.LectureOn)
                Assert.Equal(16, Formes.Editeur.RichTextBox1.SelectionStart)
            End Sub)
    End Sub

    <Fact>
    Public Sub EchoDesMotsEtDesCaracteres()
        Run(Sub()
                Formes.Editeur.BoutonEchoMot.PerformClick()
                Assert.True(Global.TortaTro.EchoOn)
                Assert.True(Formes.Editeur.BoutonEchoMotOff.Visible)
                Formes.Editeur.BoutonEchoMotOff.PerformClick()
                Assert.False(Global.TortaTro.EchoOn)
                Formes.Editeur.BoutonEchoCarOn.PerformClick()
                ' Turning character echo on also sets the character voice to one fixed voice name.
                Assert.True(Global.TortaTro.EchocaracOn)
                Assert.Equal("Microsoft Hortense Desktop", Global.TortaTro.Voixcar)
                Formes.Editeur.BoutonEchoCarOff.PerformClick()
                Assert.False(Global.TortaTro.EchocaracOn)
            End Sub)
    End Sub

    ''' <summary>
    ''' Writes a minimal OpenDocument text as a zip with a single content.xml entry, wrapping the
    ''' given XML in office:text and declaring the office and text namespaces that it may use.
    ''' </summary>
    Private Shared Sub EcrireOdt(ByVal chemin As String, ByVal corps As String)
        Using archive = ZipFile.Open(chemin, ZipArchiveMode.Create)
            Using ecrivain As New IO.StreamWriter(archive.CreateEntry("content.xml").Open())
                ecrivain.Write("<office:document-content xmlns:office=""urn:oasis:names:tc:opendocument:xmlns:office:1.0"" xmlns:text=""urn:oasis:names:tc:opendocument:xmlns:text:1.0""><office:body><office:text>" & corps & "</office:text></office:body></office:document-content>")
            End Using
        End Using
    End Sub

End Class
