''' <summary>What the editor does as the text is typed.</summary>
Public Class FrappeTests

    <Fact>
    Public Sub EspaceTapeSuiviDeLEspacementChoisi()
        Run(Sub()
                ' With Espace set to two spaces, the single space typed between le and chat is
                ' followed by those two, giving three in all.
                Global.TortaTro.Espace = "  "
                Formes.Editeur.RichTextBox1.Focus()
                SendKeys.SendWait("le chat")
                Attendre()
                Assert.Equal("le   chat", Formes.Editeur.RichTextBox1.Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub SyllabesColoreesEnCoursDeFrappe()
        Run(Sub()
                ' SyllabeCF = 1 turns colouring on while typing, and the final space ends
                ' chocolat; in "le chocolat " cho starts at 3, co at 6 and lat at 8, so 3 and 8
                ' match and 6 differs.
                Global.TortaTro.SyllabeCF = 1
                Formes.Editeur.RichTextBox1.Focus()
                SendKeys.SendWait("le chocolat ")
                Attendre()
                Assert.Equal(Color.Black.ToArgb, Couleur(0).ToArgb)
                Assert.NotEqual(Color.Black.ToArgb, Couleur(3).ToArgb)
                Assert.NotEqual(Couleur(3), Couleur(6))
                Assert.Equal(Couleur(3), Couleur(8))
            End Sub)
    End Sub

    ''' <summary>Typed text is unsaved: closing offers to save it, and OUI saves through Enregistrer1.</summary>
    <Fact>
    Public Sub FermetureAvecModificationsProposeDEnregistrer()
        Run(Sub()
                Dim chemin = IO.Path.GetFullPath("fermeture" & Now.Ticks & ".rtf")
                Formes.Editeur.RichTextBox1.Focus()
                SendKeys.SendWait("chocolat")
                Attendre()
                ' Both answers are armed before Close, which blocks: OK on the closing dialog
                ' leads on to the file dialog, which gets this path.
                RepondreFichier(chemin)
                Repondre(Of Global.TortaTro.Fermeture_Enregistrement)(Sub(f) f.OK_Button.PerformClick())
                Formes.Editeur.Close()
                Assert.Contains("chocolat", IO.File.ReadAllText(chemin))
            End Sub)
    End Sub

End Class
