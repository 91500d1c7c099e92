<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Editeur
    Inherits System.Windows.Forms.Form

    'Form remplace la méthode Dispose pour nettoyer la liste des composants.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Requise par le Concepteur Windows Form
    Private components As System.ComponentModel.IContainer

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.ToolStrip2 = New System.Windows.Forms.ToolStrip()
        Me.Ouvrir = New System.Windows.Forms.ToolStripButton()
        Me.Enregistrer1 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.BoutonLettres = New System.Windows.Forms.ToolStripButton()
        Me.BoutonSons = New System.Windows.Forms.ToolStripButton()
        Me.BoutonGroupes = New System.Windows.Forms.ToolStripButton()
        Me.BoutonSyllabes = New System.Windows.Forms.ToolStripButton()
        Me.BoutonLignes2 = New System.Windows.Forms.ToolStripButton()
        Me.BoutonLignes3 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.BoutonPalette = New System.Windows.Forms.ToolStripButton()
        Me.BoutonPaletteSon = New System.Windows.Forms.ToolStripButton()
        Me.BoutonEspacementLignes = New System.Windows.Forms.ToolStripButton()
        Me.BoutonEspacementMots = New System.Windows.Forms.ToolStripButton()
        Me.BoutonPageOn = New System.Windows.Forms.ToolStripButton()
        Me.BoutonPageOff = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.BoutonChercher = New System.Windows.Forms.ToolStripButton()
        Me.BoutonRemplacer = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.BoutonPreferences = New System.Windows.Forms.ToolStripButton()
        Me.BoutonMotsOutils = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.BoutonSon = New System.Windows.Forms.ToolStripButton()
        Me.BoutonEchoMot = New System.Windows.Forms.ToolStripButton()
        Me.BoutonEchoMotOff = New System.Windows.Forms.ToolStripButton()
        Me.BoutonEchoCarOn = New System.Windows.Forms.ToolStripButton()
        Me.BoutonEchoCarOff = New System.Windows.Forms.ToolStripButton()
        Me.RichTextBox1 = New System.Windows.Forms.RichTextBox()
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument()
        Me.ToolStrip1.SuspendLayout()
        Me.ToolStrip2.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Ouvrir, Me.Enregistrer1, Me.ToolStripSeparator1, Me.BoutonLettres, Me.BoutonSons, Me.BoutonGroupes, Me.BoutonSyllabes, Me.BoutonLignes2, Me.BoutonLignes3, Me.ToolStripSeparator2, Me.BoutonPalette, Me.BoutonPaletteSon})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(984, 25)
        Me.ToolStrip1.TabIndex = 1
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'ToolStrip2
        '
        Me.ToolStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BoutonEspacementLignes, Me.BoutonEspacementMots, Me.BoutonPageOn, Me.BoutonPageOff, Me.ToolStripSeparator3, Me.BoutonChercher, Me.BoutonRemplacer, Me.ToolStripSeparator4, Me.BoutonPreferences, Me.BoutonMotsOutils, Me.ToolStripSeparator5, Me.BoutonSon, Me.BoutonEchoMot, Me.BoutonEchoMotOff, Me.BoutonEchoCarOn, Me.BoutonEchoCarOff})
        Me.ToolStrip2.Location = New System.Drawing.Point(0, 25)
        Me.ToolStrip2.Name = "ToolStrip2"
        Me.ToolStrip2.Size = New System.Drawing.Size(984, 25)
        Me.ToolStrip2.TabIndex = 2
        Me.ToolStrip2.Text = "ToolStrip2"
        '
        'Ouvrir
        '
        Me.Ouvrir.Image = Global.TortaTro.My.Resources.Resources.open
        Me.Ouvrir.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.ImageAndText
        Me.Ouvrir.Name = "Ouvrir"
        Me.Ouvrir.Text = "Ouvrir"
        Me.Ouvrir.ToolTipText = "Ouvrir un document (.rtf, .txt, .odt)"
        '
        'Enregistrer1
        '
        Me.Enregistrer1.Image = Global.TortaTro.My.Resources.Resources.Save
        Me.Enregistrer1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.ImageAndText
        Me.Enregistrer1.Name = "Enregistrer1"
        Me.Enregistrer1.Text = "Enregistrer"
        Me.Enregistrer1.ToolTipText = "Enregistrer au format .rtf"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        '
        'BoutonLettres
        '
        Me.BoutonLettres.Image = Global.TortaTro.My.Resources.Resources.CouleurLettre
        Me.BoutonLettres.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.ImageAndText
        Me.BoutonLettres.Name = "BoutonLettres"
        Me.BoutonLettres.Text = "Lettres"
        Me.BoutonLettres.ToolTipText = "Colorier des lettres"
        '
        'BoutonSons
        '
        Me.BoutonSons.Image = Global.TortaTro.My.Resources.Resources.CouleurPolice
        Me.BoutonSons.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.ImageAndText
        Me.BoutonSons.Name = "BoutonSons"
        Me.BoutonSons.Text = "Sons"
        Me.BoutonSons.ToolTipText = "Colorier des sons"
        '
        'BoutonGroupes
        '
        Me.BoutonGroupes.Image = Global.TortaTro.My.Resources.Resources.font_colors
        Me.BoutonGroupes.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.ImageAndText
        Me.BoutonGroupes.Name = "BoutonGroupes"
        Me.BoutonGroupes.Text = "Groupes"
        Me.BoutonGroupes.ToolTipText = "Colorier les groupes de consonnes"
        '
        'BoutonSyllabes
        '
        Me.BoutonSyllabes.Image = Global.TortaTro.My.Resources.Resources.CouleurSyllabe
        Me.BoutonSyllabes.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.ImageAndText
        Me.BoutonSyllabes.Name = "BoutonSyllabes"
        Me.BoutonSyllabes.Text = "Syllabes"
        Me.BoutonSyllabes.ToolTipText = "Colorier les syllabes"
        '
        'BoutonLignes2
        '
        Me.BoutonLignes2.Image = Global.TortaTro.My.Resources.Resources.Highlighter
        Me.BoutonLignes2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.ImageAndText
        Me.BoutonLignes2.Name = "BoutonLignes2"
        Me.BoutonLignes2.Text = "Lignes 2"
        Me.BoutonLignes2.ToolTipText = "Colorier les lignes en deux couleurs"
        '
        'BoutonLignes3
        '
        Me.BoutonLignes3.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.BoutonLignes3.Name = "BoutonLignes3"
        Me.BoutonLignes3.Text = "Lignes 3"
        Me.BoutonLignes3.ToolTipText = "Colorier les lignes en trois couleurs"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        '
        'BoutonPalette
        '
        Me.BoutonPalette.Image = Global.TortaTro.My.Resources.Resources.colors
        Me.BoutonPalette.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.ImageAndText
        Me.BoutonPalette.Name = "BoutonPalette"
        Me.BoutonPalette.Text = "Palette"
        Me.BoutonPalette.ToolTipText = "Palette des couleurs"
        '
        'BoutonPaletteSon
        '
        Me.BoutonPaletteSon.Image = Global.TortaTro.My.Resources.Resources.pipette2
        Me.BoutonPaletteSon.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.ImageAndText
        Me.BoutonPaletteSon.Name = "BoutonPaletteSon"
        Me.BoutonPaletteSon.Text = "Palette sons"
        Me.BoutonPaletteSon.ToolTipText = "Palette des sons"
        '
        'BoutonEspacementLignes
        '
        Me.BoutonEspacementLignes.Image = Global.TortaTro.My.Resources.Resources.lineSpacing
        Me.BoutonEspacementLignes.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.ImageAndText
        Me.BoutonEspacementLignes.Name = "BoutonEspacementLignes"
        Me.BoutonEspacementLignes.Text = "Interligne"
        Me.BoutonEspacementLignes.ToolTipText = "Espacement des lignes"
        '
        'BoutonEspacementMots
        '
        Me.BoutonEspacementMots.Image = Global.TortaTro.My.Resources.Resources.indent
        Me.BoutonEspacementMots.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.ImageAndText
        Me.BoutonEspacementMots.Name = "BoutonEspacementMots"
        Me.BoutonEspacementMots.Text = "Espace mots"
        Me.BoutonEspacementMots.ToolTipText = "Espacement des mots"
        '
        'BoutonPageOn
        '
        Me.BoutonPageOn.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.BoutonPageOn.Name = "BoutonPageOn"
        Me.BoutonPageOn.Text = "Page"
        Me.BoutonPageOn.ToolTipText = "Couper les lignes à la largeur de la page imprimée"
        '
        'BoutonPageOff
        '
        Me.BoutonPageOff.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.BoutonPageOff.Name = "BoutonPageOff"
        Me.BoutonPageOff.Text = "Écran"
        Me.BoutonPageOff.ToolTipText = "Couper les lignes à la largeur de la fenêtre"
        Me.BoutonPageOff.Visible = False
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        '
        'BoutonChercher
        '
        Me.BoutonChercher.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.BoutonChercher.Name = "BoutonChercher"
        Me.BoutonChercher.Text = "Chercher"
        Me.BoutonChercher.ToolTipText = "Chercher"
        '
        'BoutonRemplacer
        '
        Me.BoutonRemplacer.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.BoutonRemplacer.Name = "BoutonRemplacer"
        Me.BoutonRemplacer.Text = "Remplacer"
        Me.BoutonRemplacer.ToolTipText = "Chercher et remplacer"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        '
        'BoutonPreferences
        '
        Me.BoutonPreferences.Image = Global.TortaTro.My.Resources.Resources.police
        Me.BoutonPreferences.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.ImageAndText
        Me.BoutonPreferences.Name = "BoutonPreferences"
        Me.BoutonPreferences.Text = "Préférences"
        Me.BoutonPreferences.ToolTipText = "Préférences"
        '
        'BoutonMotsOutils
        '
        Me.BoutonMotsOutils.Image = Global.TortaTro.My.Resources.Resources.liste_puce
        Me.BoutonMotsOutils.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.ImageAndText
        Me.BoutonMotsOutils.Name = "BoutonMotsOutils"
        Me.BoutonMotsOutils.Text = "Mots outils"
        Me.BoutonMotsOutils.ToolTipText = "Liste des mots outils"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        '
        'BoutonSon
        '
        Me.BoutonSon.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.BoutonSon.Name = "BoutonSon"
        Me.BoutonSon.Text = "Lire"
        Me.BoutonSon.ToolTipText = "Lecture à voix haute"
        '
        'BoutonEchoMot
        '
        Me.BoutonEchoMot.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.BoutonEchoMot.Name = "BoutonEchoMot"
        Me.BoutonEchoMot.Text = "Écho mots"
        Me.BoutonEchoMot.ToolTipText = "Lire chaque mot tapé"
        '
        'BoutonEchoMotOff
        '
        Me.BoutonEchoMotOff.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.BoutonEchoMotOff.Name = "BoutonEchoMotOff"
        Me.BoutonEchoMotOff.Text = "Écho mots (arrêter)"
        Me.BoutonEchoMotOff.ToolTipText = "Ne plus lire les mots tapés"
        Me.BoutonEchoMotOff.Visible = False
        '
        'BoutonEchoCarOn
        '
        Me.BoutonEchoCarOn.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.BoutonEchoCarOn.Name = "BoutonEchoCarOn"
        Me.BoutonEchoCarOn.Text = "Écho lettres"
        Me.BoutonEchoCarOn.ToolTipText = "Lire chaque caractère tapé"
        '
        'BoutonEchoCarOff
        '
        Me.BoutonEchoCarOff.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.BoutonEchoCarOff.Name = "BoutonEchoCarOff"
        Me.BoutonEchoCarOff.Text = "Écho lettres (arrêter)"
        Me.BoutonEchoCarOff.ToolTipText = "Ne plus lire les caractères tapés"
        Me.BoutonEchoCarOff.Visible = False
        '
        'RichTextBox1
        '
        Me.RichTextBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RichTextBox1.Location = New System.Drawing.Point(0, 50)
        Me.RichTextBox1.Name = "RichTextBox1"
        Me.RichTextBox1.Size = New System.Drawing.Size(984, 611)
        Me.RichTextBox1.TabIndex = 0
        Me.RichTextBox1.Text = ""
        '
        'Editeur
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(984, 661)
        Me.Controls.Add(Me.RichTextBox1)
        Me.Controls.Add(Me.ToolStrip2)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Name = "Editeur"
        Me.Text = "TortaTro"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ToolStrip2.ResumeLayout(False)
        Me.ToolStrip2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStrip2 As System.Windows.Forms.ToolStrip
    Friend WithEvents Ouvrir As System.Windows.Forms.ToolStripButton
    Friend WithEvents Enregistrer1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BoutonLettres As System.Windows.Forms.ToolStripButton
    Friend WithEvents BoutonSons As System.Windows.Forms.ToolStripButton
    Friend WithEvents BoutonGroupes As System.Windows.Forms.ToolStripButton
    Friend WithEvents BoutonSyllabes As System.Windows.Forms.ToolStripButton
    Friend WithEvents BoutonLignes2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents BoutonLignes3 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BoutonPalette As System.Windows.Forms.ToolStripButton
    Friend WithEvents BoutonPaletteSon As System.Windows.Forms.ToolStripButton
    Friend WithEvents BoutonEspacementLignes As System.Windows.Forms.ToolStripButton
    Friend WithEvents BoutonEspacementMots As System.Windows.Forms.ToolStripButton
    Friend WithEvents BoutonPageOn As System.Windows.Forms.ToolStripButton
    Friend WithEvents BoutonPageOff As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BoutonChercher As System.Windows.Forms.ToolStripButton
    Friend WithEvents BoutonRemplacer As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BoutonPreferences As System.Windows.Forms.ToolStripButton
    Friend WithEvents BoutonMotsOutils As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BoutonSon As System.Windows.Forms.ToolStripButton
    Friend WithEvents BoutonEchoMot As System.Windows.Forms.ToolStripButton
    Friend WithEvents BoutonEchoMotOff As System.Windows.Forms.ToolStripButton
    Friend WithEvents BoutonEchoCarOn As System.Windows.Forms.ToolStripButton
    Friend WithEvents BoutonEchoCarOff As System.Windows.Forms.ToolStripButton
    Friend WithEvents RichTextBox1 As System.Windows.Forms.RichTextBox
    Friend WithEvents PrintDocument1 As System.Drawing.Printing.PrintDocument
End Class
