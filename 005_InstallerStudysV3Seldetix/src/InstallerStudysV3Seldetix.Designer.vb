<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class InstallerStudysV3Seldetix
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(InstallerStudysV3Seldetix))
        Me.Installer = New System.Windows.Forms.Button()
        Me.Version = New System.Windows.Forms.GroupBox()
        Me.Aide1 = New System.Windows.Forms.Button()
        Me.Word2013 = New System.Windows.Forms.RadioButton()
        Me.Word2010 = New System.Windows.Forms.RadioButton()
        Me.Word2007 = New System.Windows.Forms.RadioButton()
        Me.TypeInstallation = New System.Windows.Forms.GroupBox()
        Me.Aide2 = New System.Windows.Forms.Button()
        Me.Demande = New System.Windows.Forms.RadioButton()
        Me.Automatique = New System.Windows.Forms.RadioButton()
        Me.Fermer = New System.Windows.Forms.Button()
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.VersionModele = New System.Windows.Forms.GroupBox()
        Me.Aide3 = New System.Windows.Forms.Button()
        Me.Adaptateur = New System.Windows.Forms.RadioButton()
        Me.CollegeSV = New System.Windows.Forms.RadioButton()
        Me.College = New System.Windows.Forms.RadioButton()
        Me.EnfantPrimaireSV = New System.Windows.Forms.RadioButton()
        Me.EnfantPrimaire = New System.Windows.Forms.RadioButton()
        Me.Recherche = New System.Windows.Forms.GroupBox()
        Me.Aide4 = New System.Windows.Forms.Button()
        Me.RechercheInternet = New System.Windows.Forms.RadioButton()
        Me.RechercheLocale = New System.Windows.Forms.RadioButton()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.Version.SuspendLayout()
        Me.TypeInstallation.SuspendLayout()
        Me.VersionModele.SuspendLayout()
        Me.Recherche.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Installer
        '
        Me.Installer.Location = New System.Drawing.Point(98, 461)
        Me.Installer.Name = "Installer"
        Me.Installer.Size = New System.Drawing.Size(93, 45)
        Me.Installer.TabIndex = 0
        Me.Installer.Text = "Installer"
        Me.Installer.UseVisualStyleBackColor = True
        '
        'Version
        '
        Me.Version.Controls.Add(Me.Aide1)
        Me.Version.Controls.Add(Me.Word2013)
        Me.Version.Controls.Add(Me.Word2010)
        Me.Version.Controls.Add(Me.Word2007)
        Me.Version.Location = New System.Drawing.Point(12, 17)
        Me.Version.Name = "Version"
        Me.Version.Size = New System.Drawing.Size(479, 70)
        Me.Version.TabIndex = 1
        Me.Version.TabStop = False
        Me.Version.Text = "Votre version Word"
        '
        'Aide1
        '
        Me.Aide1.Image = CType(resources.GetObject("Aide1.Image"), System.Drawing.Image)
        Me.Aide1.Location = New System.Drawing.Point(408, 11)
        Me.Aide1.Name = "Aide1"
        Me.Aide1.Size = New System.Drawing.Size(53, 53)
        Me.Aide1.TabIndex = 5
        Me.Aide1.UseVisualStyleBackColor = True
        '
        'Word2013
        '
        Me.Word2013.AutoSize = True
        Me.Word2013.Location = New System.Drawing.Point(205, 29)
        Me.Word2013.Name = "Word2013"
        Me.Word2013.Size = New System.Drawing.Size(144, 17)
        Me.Word2013.TabIndex = 2
        Me.Word2013.Text = "Word 2013 - 2016 - 2019"
        Me.Word2013.UseVisualStyleBackColor = True
        '
        'Word2010
        '
        Me.Word2010.AutoSize = True
        Me.Word2010.Checked = True
        Me.Word2010.Location = New System.Drawing.Point(100, 29)
        Me.Word2010.Name = "Word2010"
        Me.Word2010.Size = New System.Drawing.Size(78, 17)
        Me.Word2010.TabIndex = 1
        Me.Word2010.TabStop = True
        Me.Word2010.Text = "Word 2010"
        Me.Word2010.UseVisualStyleBackColor = True
        '
        'Word2007
        '
        Me.Word2007.AutoSize = True
        Me.Word2007.Location = New System.Drawing.Point(6, 29)
        Me.Word2007.Name = "Word2007"
        Me.Word2007.Size = New System.Drawing.Size(78, 17)
        Me.Word2007.TabIndex = 0
        Me.Word2007.Text = "Word 2007"
        Me.Word2007.UseVisualStyleBackColor = True
        '
        'TypeInstallation
        '
        Me.TypeInstallation.Controls.Add(Me.Aide2)
        Me.TypeInstallation.Controls.Add(Me.Demande)
        Me.TypeInstallation.Controls.Add(Me.Automatique)
        Me.TypeInstallation.Location = New System.Drawing.Point(12, 101)
        Me.TypeInstallation.Name = "TypeInstallation"
        Me.TypeInstallation.Size = New System.Drawing.Size(479, 88)
        Me.TypeInstallation.TabIndex = 2
        Me.TypeInstallation.TabStop = False
        Me.TypeInstallation.Text = "Type d'installation"
        '
        'Aide2
        '
        Me.Aide2.Image = CType(resources.GetObject("Aide2.Image"), System.Drawing.Image)
        Me.Aide2.Location = New System.Drawing.Point(408, 29)
        Me.Aide2.Name = "Aide2"
        Me.Aide2.Size = New System.Drawing.Size(53, 53)
        Me.Aide2.TabIndex = 4
        Me.Aide2.UseVisualStyleBackColor = True
        '
        'Demande
        '
        Me.Demande.AutoSize = True
        Me.Demande.Location = New System.Drawing.Point(6, 52)
        Me.Demande.Name = "Demande"
        Me.Demande.Size = New System.Drawing.Size(195, 17)
        Me.Demande.TabIndex = 1
        Me.Demande.Text = "Lancement de Studys à la demande"
        Me.Demande.UseVisualStyleBackColor = True
        '
        'Automatique
        '
        Me.Automatique.AutoSize = True
        Me.Automatique.Checked = True
        Me.Automatique.Location = New System.Drawing.Point(6, 29)
        Me.Automatique.Name = "Automatique"
        Me.Automatique.Size = New System.Drawing.Size(301, 17)
        Me.Automatique.TabIndex = 0
        Me.Automatique.TabStop = True
        Me.Automatique.Text = "Lancement automatique de Studys au démarrage de Word"
        Me.Automatique.UseVisualStyleBackColor = True
        '
        'Fermer
        '
        Me.Fermer.Location = New System.Drawing.Point(248, 461)
        Me.Fermer.Name = "Fermer"
        Me.Fermer.Size = New System.Drawing.Size(100, 45)
        Me.Fermer.TabIndex = 3
        Me.Fermer.Text = "Fermer"
        Me.Fermer.UseVisualStyleBackColor = True
        '
        'VersionModele
        '
        Me.VersionModele.Controls.Add(Me.Aide3)
        Me.VersionModele.Controls.Add(Me.Adaptateur)
        Me.VersionModele.Controls.Add(Me.CollegeSV)
        Me.VersionModele.Controls.Add(Me.College)
        Me.VersionModele.Controls.Add(Me.EnfantPrimaireSV)
        Me.VersionModele.Controls.Add(Me.EnfantPrimaire)
        Me.VersionModele.Location = New System.Drawing.Point(12, 207)
        Me.VersionModele.Name = "VersionModele"
        Me.VersionModele.Size = New System.Drawing.Size(479, 142)
        Me.VersionModele.TabIndex = 4
        Me.VersionModele.TabStop = False
        Me.VersionModele.Text = "Version de Studys à installer"
        '
        'Aide3
        '
        Me.Aide3.Image = CType(resources.GetObject("Aide3.Image"), System.Drawing.Image)
        Me.Aide3.Location = New System.Drawing.Point(408, 54)
        Me.Aide3.Name = "Aide3"
        Me.Aide3.Size = New System.Drawing.Size(53, 53)
        Me.Aide3.TabIndex = 5
        Me.Aide3.UseVisualStyleBackColor = True
        '
        'Adaptateur
        '
        Me.Adaptateur.AutoSize = True
        Me.Adaptateur.Location = New System.Drawing.Point(9, 108)
        Me.Adaptateur.Name = "Adaptateur"
        Me.Adaptateur.Size = New System.Drawing.Size(77, 17)
        Me.Adaptateur.TabIndex = 4
        Me.Adaptateur.Text = "Adaptateur"
        Me.Adaptateur.UseVisualStyleBackColor = True
        '
        'CollegeSV
        '
        Me.CollegeSV.AutoSize = True
        Me.CollegeSV.Location = New System.Drawing.Point(205, 72)
        Me.CollegeSV.Name = "CollegeSV"
        Me.CollegeSV.Size = New System.Drawing.Size(169, 17)
        Me.CollegeSV.TabIndex = 3
        Me.CollegeSV.Text = "Collège avec Synthèse vocale"
        Me.CollegeSV.UseVisualStyleBackColor = True
        '
        'College
        '
        Me.College.AutoSize = True
        Me.College.Location = New System.Drawing.Point(7, 72)
        Me.College.Name = "College"
        Me.College.Size = New System.Drawing.Size(60, 17)
        Me.College.TabIndex = 2
        Me.College.Text = "Collège"
        Me.College.UseVisualStyleBackColor = True
        '
        'EnfantPrimaireSV
        '
        Me.EnfantPrimaireSV.AutoSize = True
        Me.EnfantPrimaireSV.Location = New System.Drawing.Point(205, 32)
        Me.EnfantPrimaireSV.Name = "EnfantPrimaireSV"
        Me.EnfantPrimaireSV.Size = New System.Drawing.Size(171, 17)
        Me.EnfantPrimaireSV.TabIndex = 1
        Me.EnfantPrimaireSV.Text = "Primaire avec Synthèse vocale"
        Me.EnfantPrimaireSV.UseVisualStyleBackColor = True
        '
        'EnfantPrimaire
        '
        Me.EnfantPrimaire.AutoSize = True
        Me.EnfantPrimaire.Checked = True
        Me.EnfantPrimaire.Location = New System.Drawing.Point(7, 32)
        Me.EnfantPrimaire.Name = "EnfantPrimaire"
        Me.EnfantPrimaire.Size = New System.Drawing.Size(62, 17)
        Me.EnfantPrimaire.TabIndex = 0
        Me.EnfantPrimaire.TabStop = True
        Me.EnfantPrimaire.Text = "Primaire"
        Me.EnfantPrimaire.UseVisualStyleBackColor = True
        '
        'Recherche
        '
        Me.Recherche.Controls.Add(Me.Aide4)
        Me.Recherche.Controls.Add(Me.RechercheInternet)
        Me.Recherche.Controls.Add(Me.RechercheLocale)
        Me.Recherche.Location = New System.Drawing.Point(12, 367)
        Me.Recherche.Name = "Recherche"
        Me.Recherche.Size = New System.Drawing.Size(479, 81)
        Me.Recherche.TabIndex = 5
        Me.Recherche.TabStop = False
        Me.Recherche.Text = "Recherche des versions de Studys"
        '
        'Aide4
        '
        Me.Aide4.Image = CType(resources.GetObject("Aide4.Image"), System.Drawing.Image)
        Me.Aide4.Location = New System.Drawing.Point(408, 22)
        Me.Aide4.Name = "Aide4"
        Me.Aide4.Size = New System.Drawing.Size(53, 53)
        Me.Aide4.TabIndex = 4
        Me.Aide4.UseVisualStyleBackColor = True
        '
        'RechercheInternet
        '
        Me.RechercheInternet.AutoSize = True
        Me.RechercheInternet.Checked = True
        Me.RechercheInternet.Location = New System.Drawing.Point(7, 58)
        Me.RechercheInternet.Name = "RechercheInternet"
        Me.RechercheInternet.Size = New System.Drawing.Size(297, 17)
        Me.RechercheInternet.TabIndex = 1
        Me.RechercheInternet.TabStop = True
        Me.RechercheInternet.Text = "Sur internet (L' installateur télécharge la version à installer)"
        Me.RechercheInternet.UseVisualStyleBackColor = True
        '
        'RechercheLocale
        '
        Me.RechercheLocale.AutoSize = True
        Me.RechercheLocale.Location = New System.Drawing.Point(9, 25)
        Me.RechercheLocale.Name = "RechercheLocale"
        Me.RechercheLocale.Size = New System.Drawing.Size(352, 17)
        Me.RechercheLocale.TabIndex = 0
        Me.RechercheLocale.Text = "En locale (Vous avez déjà téléchargé la version de Studys  à installer)"
        Me.RechercheLocale.UseVisualStyleBackColor = True
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(My.Resources.Resources.bug_48, System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(420, 461)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(53, 60)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 6
        Me.PictureBox1.TabStop = False
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(12, 539)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(479, 29)
        Me.ProgressBar1.Step = 1
        Me.ProgressBar1.TabIndex = 8
        '
        'InstallerStudysV3Seldetix
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(503, 593)
        Me.Controls.Add(Me.ProgressBar1)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.Recherche)
        Me.Controls.Add(Me.VersionModele)
        Me.Controls.Add(Me.Fermer)
        Me.Controls.Add(Me.TypeInstallation)
        Me.Controls.Add(Me.Version)
        Me.Controls.Add(Me.Installer)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "InstallerStudysV3Seldetix"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Installer Studys : dossier STARTUP"
        Me.Version.ResumeLayout(False)
        Me.Version.PerformLayout()
        Me.TypeInstallation.ResumeLayout(False)
        Me.TypeInstallation.PerformLayout()
        Me.VersionModele.ResumeLayout(False)
        Me.VersionModele.PerformLayout()
        Me.Recherche.ResumeLayout(False)
        Me.Recherche.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Installer As System.Windows.Forms.Button
    Friend WithEvents Version As System.Windows.Forms.GroupBox
    Friend WithEvents Word2010 As System.Windows.Forms.RadioButton
    Friend WithEvents Word2007 As System.Windows.Forms.RadioButton
    Friend WithEvents TypeInstallation As System.Windows.Forms.GroupBox
    Friend WithEvents Demande As System.Windows.Forms.RadioButton
    Friend WithEvents Automatique As System.Windows.Forms.RadioButton
    Friend WithEvents Fermer As System.Windows.Forms.Button
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents Word2013 As System.Windows.Forms.RadioButton
    Friend WithEvents VersionModele As System.Windows.Forms.GroupBox
    Friend WithEvents Adaptateur As System.Windows.Forms.RadioButton
    Friend WithEvents CollegeSV As System.Windows.Forms.RadioButton
    Friend WithEvents College As System.Windows.Forms.RadioButton
    Friend WithEvents EnfantPrimaireSV As System.Windows.Forms.RadioButton
    Friend WithEvents EnfantPrimaire As System.Windows.Forms.RadioButton
    Friend WithEvents Recherche As System.Windows.Forms.GroupBox
    Friend WithEvents RechercheInternet As System.Windows.Forms.RadioButton
    Friend WithEvents RechercheLocale As System.Windows.Forms.RadioButton
    Friend WithEvents Aide2 As System.Windows.Forms.Button
    Friend WithEvents Aide3 As System.Windows.Forms.Button
    Friend WithEvents Aide4 As System.Windows.Forms.Button
    Friend WithEvents Aide1 As System.Windows.Forms.Button
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar

End Class
