<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TroisiemeGroupeP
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
        Me.BoutonAbsoudre = New System.Windows.Forms.Button()
        Me.BoutonAcquerir = New System.Windows.Forms.Button()
        Me.BoutonAller = New System.Windows.Forms.Button()
        Me.BoutonAssaillir = New System.Windows.Forms.Button()
        Me.BoutonAsseoir = New System.Windows.Forms.Button()
        Me.BoutonBattre = New System.Windows.Forms.Button()
        Me.BoutonBoire = New System.Windows.Forms.Button()
        Me.BoutonBouillir = New System.Windows.Forms.Button()
        Me.BoutonConclure = New System.Windows.Forms.Button()
        Me.BoutonConduire = New System.Windows.Forms.Button()
        Me.BoutonConnaitre = New System.Windows.Forms.Button()
        Me.BoutonCoudre = New System.Windows.Forms.Button()
        Me.BoutonCourir = New System.Windows.Forms.Button()
        Me.BoutonCouvrir = New System.Windows.Forms.Button()
        Me.BoutonCraindre = New System.Windows.Forms.Button()
        Me.BoutonCroire = New System.Windows.Forms.Button()
        Me.BoutonCroitre = New System.Windows.Forms.Button()
        Me.BoutonCueillir = New System.Windows.Forms.Button()
        Me.BoutonDevoir = New System.Windows.Forms.Button()
        Me.BoutonDire = New System.Windows.Forms.Button()
        Me.BoutonDormir = New System.Windows.Forms.Button()
        Me.BoutonEcrire = New System.Windows.Forms.Button()
        Me.BoutonFaire = New System.Windows.Forms.Button()
        Me.BoutonFrire = New System.Windows.Forms.Button()
        Me.BoutonFuir = New System.Windows.Forms.Button()
        Me.BoutonJoindre = New System.Windows.Forms.Button()
        Me.BoutonLire = New System.Windows.Forms.Button()
        Me.BoutonLuire = New System.Windows.Forms.Button()
        Me.BoutonMettre = New System.Windows.Forms.Button()
        Me.BoutonMoudre = New System.Windows.Forms.Button()
        Me.BoutonMourir = New System.Windows.Forms.Button()
        Me.BoutonMouvoir = New System.Windows.Forms.Button()
        Me.BoutonNaitre = New System.Windows.Forms.Button()
        Me.BoutonPeindre = New System.Windows.Forms.Button()
        Me.BoutonPlaire = New System.Windows.Forms.Button()
        Me.BoutonPouvoir = New System.Windows.Forms.Button()
        Me.BoutonPrendre = New System.Windows.Forms.Button()
        Me.BoutonRecevoir = New System.Windows.Forms.Button()
        Me.BoutonRendre = New System.Windows.Forms.Button()
        Me.BoutonRire = New System.Windows.Forms.Button()
        Me.BoutonRompre = New System.Windows.Forms.Button()
        Me.BoutonSavoir = New System.Windows.Forms.Button()
        Me.BoutonSentir = New System.Windows.Forms.Button()
        Me.BoutonServir = New System.Windows.Forms.Button()
        Me.BoutonSuivre = New System.Windows.Forms.Button()
        Me.BoutonTraire = New System.Windows.Forms.Button()
        Me.BoutonVaincre = New System.Windows.Forms.Button()
        Me.BoutonValoir = New System.Windows.Forms.Button()
        Me.BoutonVenir = New System.Windows.Forms.Button()
        Me.BoutonVivre = New System.Windows.Forms.Button()
        Me.BoutonVoir = New System.Windows.Forms.Button()
        Me.BoutonVouloir = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'BoutonAbsoudre
        '
        Me.BoutonAbsoudre.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BoutonAbsoudre.Location = New System.Drawing.Point(12, 12)
        Me.BoutonAbsoudre.Name = "BoutonAbsoudre"
        Me.BoutonAbsoudre.Size = New System.Drawing.Size(130, 30)
        Me.BoutonAbsoudre.TabIndex = 0
        Me.BoutonAbsoudre.Text = "absoudre"
        Me.BoutonAbsoudre.UseVisualStyleBackColor = True
        '
        'BoutonAcquerir
        '
        Me.BoutonAcquerir.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BoutonAcquerir.Location = New System.Drawing.Point(12, 48)
        Me.BoutonAcquerir.Name = "BoutonAcquerir"
        Me.BoutonAcquerir.Size = New System.Drawing.Size(130, 30)
        Me.BoutonAcquerir.TabIndex = 1
        Me.BoutonAcquerir.Text = "acquérir"
        Me.BoutonAcquerir.UseVisualStyleBackColor = True
        '
        'BoutonAller
        '
        Me.BoutonAller.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BoutonAller.Location = New System.Drawing.Point(12, 84)
        Me.BoutonAller.Name = "BoutonAller"
        Me.BoutonAller.Size = New System.Drawing.Size(130, 30)
        Me.BoutonAller.TabIndex = 2
        Me.BoutonAller.Text = "aller"
        Me.BoutonAller.UseVisualStyleBackColor = True
        '
        'BoutonAssaillir
        '
        Me.BoutonAssaillir.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BoutonAssaillir.Location = New System.Drawing.Point(12, 120)
        Me.BoutonAssaillir.Name = "BoutonAssaillir"
        Me.BoutonAssaillir.Size = New System.Drawing.Size(130, 30)
        Me.BoutonAssaillir.TabIndex = 3
        Me.BoutonAssaillir.Text = "assaillir"
        Me.BoutonAssaillir.UseVisualStyleBackColor = True
        '
        'BoutonAsseoir
        '
        Me.BoutonAsseoir.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BoutonAsseoir.Location = New System.Drawing.Point(12, 156)
        Me.BoutonAsseoir.Name = "BoutonAsseoir"
        Me.BoutonAsseoir.Size = New System.Drawing.Size(130, 30)
        Me.BoutonAsseoir.TabIndex = 4
        Me.BoutonAsseoir.Text = "asseoir"
        Me.BoutonAsseoir.UseVisualStyleBackColor = True
        '
        'BoutonBattre
        '
        Me.BoutonBattre.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BoutonBattre.Location = New System.Drawing.Point(12, 192)
        Me.BoutonBattre.Name = "BoutonBattre"
        Me.BoutonBattre.Size = New System.Drawing.Size(130, 30)
        Me.BoutonBattre.TabIndex = 5
        Me.BoutonBattre.Text = "battre"
        Me.BoutonBattre.UseVisualStyleBackColor = True
        '
        'BoutonBoire
        '
        Me.BoutonBoire.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BoutonBoire.Location = New System.Drawing.Point(12, 228)
        Me.BoutonBoire.Name = "BoutonBoire"
        Me.BoutonBoire.Size = New System.Drawing.Size(130, 30)
        Me.BoutonBoire.TabIndex = 6
        Me.BoutonBoire.Text = "boire"
        Me.BoutonBoire.UseVisualStyleBackColor = True
        '
        'BoutonBouillir
        '
        Me.BoutonBouillir.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BoutonBouillir.Location = New System.Drawing.Point(12, 264)
        Me.BoutonBouillir.Name = "BoutonBouillir"
        Me.BoutonBouillir.Size = New System.Drawing.Size(130, 30)
        Me.BoutonBouillir.TabIndex = 7
        Me.BoutonBouillir.Text = "bouillir"
        Me.BoutonBouillir.UseVisualStyleBackColor = True
        '
        'BoutonConclure
        '
        Me.BoutonConclure.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BoutonConclure.Location = New System.Drawing.Point(12, 300)
        Me.BoutonConclure.Name = "BoutonConclure"
        Me.BoutonConclure.Size = New System.Drawing.Size(130, 30)
        Me.BoutonConclure.TabIndex = 8
        Me.BoutonConclure.Text = "conclure"
        Me.BoutonConclure.UseVisualStyleBackColor = True
        '
        'BoutonConduire
        '
        Me.BoutonConduire.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BoutonConduire.Location = New System.Drawing.Point(12, 336)
        Me.BoutonConduire.Name = "BoutonConduire"
        Me.BoutonConduire.Size = New System.Drawing.Size(130, 30)
        Me.BoutonConduire.TabIndex = 9
        Me.BoutonConduire.Text = "conduire"
        Me.BoutonConduire.UseVisualStyleBackColor = True
        '
        'BoutonConnaitre
        '
        Me.BoutonConnaitre.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BoutonConnaitre.Location = New System.Drawing.Point(12, 372)
        Me.BoutonConnaitre.Name = "BoutonConnaitre"
        Me.BoutonConnaitre.Size = New System.Drawing.Size(130, 30)
        Me.BoutonConnaitre.TabIndex = 10
        Me.BoutonConnaitre.Text = "connaître"
        Me.BoutonConnaitre.UseVisualStyleBackColor = True
        '
        'BoutonCoudre
        '
        Me.BoutonCoudre.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BoutonCoudre.Location = New System.Drawing.Point(12, 408)
        Me.BoutonCoudre.Name = "BoutonCoudre"
        Me.BoutonCoudre.Size = New System.Drawing.Size(130, 30)
        Me.BoutonCoudre.TabIndex = 11
        Me.BoutonCoudre.Text = "coudre"
        Me.BoutonCoudre.UseVisualStyleBackColor = True
        '
        'BoutonCourir
        '
        Me.BoutonCourir.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BoutonCourir.Location = New System.Drawing.Point(12, 444)
        Me.BoutonCourir.Name = "BoutonCourir"
        Me.BoutonCourir.Size = New System.Drawing.Size(130, 30)
        Me.BoutonCourir.TabIndex = 12
        Me.BoutonCourir.Text = "courir"
        Me.BoutonCourir.UseVisualStyleBackColor = True
        '
        'BoutonCouvrir
        '
        Me.BoutonCouvrir.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BoutonCouvrir.Location = New System.Drawing.Point(150, 12)
        Me.BoutonCouvrir.Name = "BoutonCouvrir"
        Me.BoutonCouvrir.Size = New System.Drawing.Size(130, 30)
        Me.BoutonCouvrir.TabIndex = 13
        Me.BoutonCouvrir.Text = "couvrir"
        Me.BoutonCouvrir.UseVisualStyleBackColor = True
        '
        'BoutonCraindre
        '
        Me.BoutonCraindre.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BoutonCraindre.Location = New System.Drawing.Point(150, 48)
        Me.BoutonCraindre.Name = "BoutonCraindre"
        Me.BoutonCraindre.Size = New System.Drawing.Size(130, 30)
        Me.BoutonCraindre.TabIndex = 14
        Me.BoutonCraindre.Text = "craindre"
        Me.BoutonCraindre.UseVisualStyleBackColor = True
        '
        'BoutonCroire
        '
        Me.BoutonCroire.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BoutonCroire.Location = New System.Drawing.Point(150, 84)
        Me.BoutonCroire.Name = "BoutonCroire"
        Me.BoutonCroire.Size = New System.Drawing.Size(130, 30)
        Me.BoutonCroire.TabIndex = 15
        Me.BoutonCroire.Text = "croire"
        Me.BoutonCroire.UseVisualStyleBackColor = True
        '
        'BoutonCroitre
        '
        Me.BoutonCroitre.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BoutonCroitre.Location = New System.Drawing.Point(150, 120)
        Me.BoutonCroitre.Name = "BoutonCroitre"
        Me.BoutonCroitre.Size = New System.Drawing.Size(130, 30)
        Me.BoutonCroitre.TabIndex = 16
        Me.BoutonCroitre.Text = "croître"
        Me.BoutonCroitre.UseVisualStyleBackColor = True
        '
        'BoutonCueillir
        '
        Me.BoutonCueillir.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BoutonCueillir.Location = New System.Drawing.Point(150, 156)
        Me.BoutonCueillir.Name = "BoutonCueillir"
        Me.BoutonCueillir.Size = New System.Drawing.Size(130, 30)
        Me.BoutonCueillir.TabIndex = 17
        Me.BoutonCueillir.Text = "cueillir"
        Me.BoutonCueillir.UseVisualStyleBackColor = True
        '
        'BoutonDevoir
        '
        Me.BoutonDevoir.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BoutonDevoir.Location = New System.Drawing.Point(150, 192)
        Me.BoutonDevoir.Name = "BoutonDevoir"
        Me.BoutonDevoir.Size = New System.Drawing.Size(130, 30)
        Me.BoutonDevoir.TabIndex = 18
        Me.BoutonDevoir.Text = "devoir"
        Me.BoutonDevoir.UseVisualStyleBackColor = True
        '
        'BoutonDire
        '
        Me.BoutonDire.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BoutonDire.Location = New System.Drawing.Point(150, 228)
        Me.BoutonDire.Name = "BoutonDire"
        Me.BoutonDire.Size = New System.Drawing.Size(130, 30)
        Me.BoutonDire.TabIndex = 19
        Me.BoutonDire.Text = "dire"
        Me.BoutonDire.UseVisualStyleBackColor = True
        '
        'BoutonDormir
        '
        Me.BoutonDormir.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BoutonDormir.Location = New System.Drawing.Point(150, 264)
        Me.BoutonDormir.Name = "BoutonDormir"
        Me.BoutonDormir.Size = New System.Drawing.Size(130, 30)
        Me.BoutonDormir.TabIndex = 20
        Me.BoutonDormir.Text = "dormir"
        Me.BoutonDormir.UseVisualStyleBackColor = True
        '
        'BoutonEcrire
        '
        Me.BoutonEcrire.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BoutonEcrire.Location = New System.Drawing.Point(150, 300)
        Me.BoutonEcrire.Name = "BoutonEcrire"
        Me.BoutonEcrire.Size = New System.Drawing.Size(130, 30)
        Me.BoutonEcrire.TabIndex = 21
        Me.BoutonEcrire.Text = "écrire"
        Me.BoutonEcrire.UseVisualStyleBackColor = True
        '
        'BoutonFaire
        '
        Me.BoutonFaire.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BoutonFaire.Location = New System.Drawing.Point(150, 336)
        Me.BoutonFaire.Name = "BoutonFaire"
        Me.BoutonFaire.Size = New System.Drawing.Size(130, 30)
        Me.BoutonFaire.TabIndex = 22
        Me.BoutonFaire.Text = "faire"
        Me.BoutonFaire.UseVisualStyleBackColor = True
        '
        'BoutonFrire
        '
        Me.BoutonFrire.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BoutonFrire.Location = New System.Drawing.Point(150, 372)
        Me.BoutonFrire.Name = "BoutonFrire"
        Me.BoutonFrire.Size = New System.Drawing.Size(130, 30)
        Me.BoutonFrire.TabIndex = 23
        Me.BoutonFrire.Text = "frire"
        Me.BoutonFrire.UseVisualStyleBackColor = True
        '
        'BoutonFuir
        '
        Me.BoutonFuir.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BoutonFuir.Location = New System.Drawing.Point(150, 408)
        Me.BoutonFuir.Name = "BoutonFuir"
        Me.BoutonFuir.Size = New System.Drawing.Size(130, 30)
        Me.BoutonFuir.TabIndex = 24
        Me.BoutonFuir.Text = "fuir"
        Me.BoutonFuir.UseVisualStyleBackColor = True
        '
        'BoutonJoindre
        '
        Me.BoutonJoindre.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BoutonJoindre.Location = New System.Drawing.Point(150, 444)
        Me.BoutonJoindre.Name = "BoutonJoindre"
        Me.BoutonJoindre.Size = New System.Drawing.Size(130, 30)
        Me.BoutonJoindre.TabIndex = 25
        Me.BoutonJoindre.Text = "joindre"
        Me.BoutonJoindre.UseVisualStyleBackColor = True
        '
        'BoutonLire
        '
        Me.BoutonLire.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BoutonLire.Location = New System.Drawing.Point(288, 12)
        Me.BoutonLire.Name = "BoutonLire"
        Me.BoutonLire.Size = New System.Drawing.Size(130, 30)
        Me.BoutonLire.TabIndex = 26
        Me.BoutonLire.Text = "lire"
        Me.BoutonLire.UseVisualStyleBackColor = True
        '
        'BoutonLuire
        '
        Me.BoutonLuire.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BoutonLuire.Location = New System.Drawing.Point(288, 48)
        Me.BoutonLuire.Name = "BoutonLuire"
        Me.BoutonLuire.Size = New System.Drawing.Size(130, 30)
        Me.BoutonLuire.TabIndex = 27
        Me.BoutonLuire.Text = "luire"
        Me.BoutonLuire.UseVisualStyleBackColor = True
        '
        'BoutonMettre
        '
        Me.BoutonMettre.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BoutonMettre.Location = New System.Drawing.Point(288, 84)
        Me.BoutonMettre.Name = "BoutonMettre"
        Me.BoutonMettre.Size = New System.Drawing.Size(130, 30)
        Me.BoutonMettre.TabIndex = 28
        Me.BoutonMettre.Text = "mettre"
        Me.BoutonMettre.UseVisualStyleBackColor = True
        '
        'BoutonMoudre
        '
        Me.BoutonMoudre.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BoutonMoudre.Location = New System.Drawing.Point(288, 120)
        Me.BoutonMoudre.Name = "BoutonMoudre"
        Me.BoutonMoudre.Size = New System.Drawing.Size(130, 30)
        Me.BoutonMoudre.TabIndex = 29
        Me.BoutonMoudre.Text = "moudre"
        Me.BoutonMoudre.UseVisualStyleBackColor = True
        '
        'BoutonMourir
        '
        Me.BoutonMourir.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BoutonMourir.Location = New System.Drawing.Point(288, 156)
        Me.BoutonMourir.Name = "BoutonMourir"
        Me.BoutonMourir.Size = New System.Drawing.Size(130, 30)
        Me.BoutonMourir.TabIndex = 30
        Me.BoutonMourir.Text = "mourir"
        Me.BoutonMourir.UseVisualStyleBackColor = True
        '
        'BoutonMouvoir
        '
        Me.BoutonMouvoir.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BoutonMouvoir.Location = New System.Drawing.Point(288, 192)
        Me.BoutonMouvoir.Name = "BoutonMouvoir"
        Me.BoutonMouvoir.Size = New System.Drawing.Size(130, 30)
        Me.BoutonMouvoir.TabIndex = 31
        Me.BoutonMouvoir.Text = "mouvoir"
        Me.BoutonMouvoir.UseVisualStyleBackColor = True
        '
        'BoutonNaitre
        '
        Me.BoutonNaitre.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BoutonNaitre.Location = New System.Drawing.Point(288, 228)
        Me.BoutonNaitre.Name = "BoutonNaitre"
        Me.BoutonNaitre.Size = New System.Drawing.Size(130, 30)
        Me.BoutonNaitre.TabIndex = 32
        Me.BoutonNaitre.Text = "naître"
        Me.BoutonNaitre.UseVisualStyleBackColor = True
        '
        'BoutonPeindre
        '
        Me.BoutonPeindre.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BoutonPeindre.Location = New System.Drawing.Point(288, 264)
        Me.BoutonPeindre.Name = "BoutonPeindre"
        Me.BoutonPeindre.Size = New System.Drawing.Size(130, 30)
        Me.BoutonPeindre.TabIndex = 33
        Me.BoutonPeindre.Text = "peindre"
        Me.BoutonPeindre.UseVisualStyleBackColor = True
        '
        'BoutonPlaire
        '
        Me.BoutonPlaire.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BoutonPlaire.Location = New System.Drawing.Point(288, 300)
        Me.BoutonPlaire.Name = "BoutonPlaire"
        Me.BoutonPlaire.Size = New System.Drawing.Size(130, 30)
        Me.BoutonPlaire.TabIndex = 34
        Me.BoutonPlaire.Text = "plaire"
        Me.BoutonPlaire.UseVisualStyleBackColor = True
        '
        'BoutonPouvoir
        '
        Me.BoutonPouvoir.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BoutonPouvoir.Location = New System.Drawing.Point(288, 336)
        Me.BoutonPouvoir.Name = "BoutonPouvoir"
        Me.BoutonPouvoir.Size = New System.Drawing.Size(130, 30)
        Me.BoutonPouvoir.TabIndex = 35
        Me.BoutonPouvoir.Text = "pouvoir"
        Me.BoutonPouvoir.UseVisualStyleBackColor = True
        '
        'BoutonPrendre
        '
        Me.BoutonPrendre.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BoutonPrendre.Location = New System.Drawing.Point(288, 372)
        Me.BoutonPrendre.Name = "BoutonPrendre"
        Me.BoutonPrendre.Size = New System.Drawing.Size(130, 30)
        Me.BoutonPrendre.TabIndex = 36
        Me.BoutonPrendre.Text = "prendre"
        Me.BoutonPrendre.UseVisualStyleBackColor = True
        '
        'BoutonRecevoir
        '
        Me.BoutonRecevoir.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BoutonRecevoir.Location = New System.Drawing.Point(288, 408)
        Me.BoutonRecevoir.Name = "BoutonRecevoir"
        Me.BoutonRecevoir.Size = New System.Drawing.Size(130, 30)
        Me.BoutonRecevoir.TabIndex = 37
        Me.BoutonRecevoir.Text = "recevoir"
        Me.BoutonRecevoir.UseVisualStyleBackColor = True
        '
        'BoutonRendre
        '
        Me.BoutonRendre.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BoutonRendre.Location = New System.Drawing.Point(288, 444)
        Me.BoutonRendre.Name = "BoutonRendre"
        Me.BoutonRendre.Size = New System.Drawing.Size(130, 30)
        Me.BoutonRendre.TabIndex = 38
        Me.BoutonRendre.Text = "rendre"
        Me.BoutonRendre.UseVisualStyleBackColor = True
        '
        'BoutonRire
        '
        Me.BoutonRire.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BoutonRire.Location = New System.Drawing.Point(426, 12)
        Me.BoutonRire.Name = "BoutonRire"
        Me.BoutonRire.Size = New System.Drawing.Size(130, 30)
        Me.BoutonRire.TabIndex = 39
        Me.BoutonRire.Text = "rire"
        Me.BoutonRire.UseVisualStyleBackColor = True
        '
        'BoutonRompre
        '
        Me.BoutonRompre.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BoutonRompre.Location = New System.Drawing.Point(426, 48)
        Me.BoutonRompre.Name = "BoutonRompre"
        Me.BoutonRompre.Size = New System.Drawing.Size(130, 30)
        Me.BoutonRompre.TabIndex = 40
        Me.BoutonRompre.Text = "rompre"
        Me.BoutonRompre.UseVisualStyleBackColor = True
        '
        'BoutonSavoir
        '
        Me.BoutonSavoir.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BoutonSavoir.Location = New System.Drawing.Point(426, 84)
        Me.BoutonSavoir.Name = "BoutonSavoir"
        Me.BoutonSavoir.Size = New System.Drawing.Size(130, 30)
        Me.BoutonSavoir.TabIndex = 41
        Me.BoutonSavoir.Text = "savoir"
        Me.BoutonSavoir.UseVisualStyleBackColor = True
        '
        'BoutonSentir
        '
        Me.BoutonSentir.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BoutonSentir.Location = New System.Drawing.Point(426, 120)
        Me.BoutonSentir.Name = "BoutonSentir"
        Me.BoutonSentir.Size = New System.Drawing.Size(130, 30)
        Me.BoutonSentir.TabIndex = 42
        Me.BoutonSentir.Text = "sentir"
        Me.BoutonSentir.UseVisualStyleBackColor = True
        '
        'BoutonServir
        '
        Me.BoutonServir.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BoutonServir.Location = New System.Drawing.Point(426, 156)
        Me.BoutonServir.Name = "BoutonServir"
        Me.BoutonServir.Size = New System.Drawing.Size(130, 30)
        Me.BoutonServir.TabIndex = 43
        Me.BoutonServir.Text = "servir"
        Me.BoutonServir.UseVisualStyleBackColor = True
        '
        'BoutonSuivre
        '
        Me.BoutonSuivre.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BoutonSuivre.Location = New System.Drawing.Point(426, 192)
        Me.BoutonSuivre.Name = "BoutonSuivre"
        Me.BoutonSuivre.Size = New System.Drawing.Size(130, 30)
        Me.BoutonSuivre.TabIndex = 44
        Me.BoutonSuivre.Text = "suivre"
        Me.BoutonSuivre.UseVisualStyleBackColor = True
        '
        'BoutonTraire
        '
        Me.BoutonTraire.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BoutonTraire.Location = New System.Drawing.Point(426, 228)
        Me.BoutonTraire.Name = "BoutonTraire"
        Me.BoutonTraire.Size = New System.Drawing.Size(130, 30)
        Me.BoutonTraire.TabIndex = 45
        Me.BoutonTraire.Text = "traire"
        Me.BoutonTraire.UseVisualStyleBackColor = True
        '
        'BoutonVaincre
        '
        Me.BoutonVaincre.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BoutonVaincre.Location = New System.Drawing.Point(426, 264)
        Me.BoutonVaincre.Name = "BoutonVaincre"
        Me.BoutonVaincre.Size = New System.Drawing.Size(130, 30)
        Me.BoutonVaincre.TabIndex = 46
        Me.BoutonVaincre.Text = "vaincre"
        Me.BoutonVaincre.UseVisualStyleBackColor = True
        '
        'BoutonValoir
        '
        Me.BoutonValoir.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BoutonValoir.Location = New System.Drawing.Point(426, 300)
        Me.BoutonValoir.Name = "BoutonValoir"
        Me.BoutonValoir.Size = New System.Drawing.Size(130, 30)
        Me.BoutonValoir.TabIndex = 47
        Me.BoutonValoir.Text = "valoir"
        Me.BoutonValoir.UseVisualStyleBackColor = True
        '
        'BoutonVenir
        '
        Me.BoutonVenir.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BoutonVenir.Location = New System.Drawing.Point(426, 336)
        Me.BoutonVenir.Name = "BoutonVenir"
        Me.BoutonVenir.Size = New System.Drawing.Size(130, 30)
        Me.BoutonVenir.TabIndex = 48
        Me.BoutonVenir.Text = "venir"
        Me.BoutonVenir.UseVisualStyleBackColor = True
        '
        'BoutonVivre
        '
        Me.BoutonVivre.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BoutonVivre.Location = New System.Drawing.Point(426, 372)
        Me.BoutonVivre.Name = "BoutonVivre"
        Me.BoutonVivre.Size = New System.Drawing.Size(130, 30)
        Me.BoutonVivre.TabIndex = 49
        Me.BoutonVivre.Text = "vivre"
        Me.BoutonVivre.UseVisualStyleBackColor = True
        '
        'BoutonVoir
        '
        Me.BoutonVoir.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BoutonVoir.Location = New System.Drawing.Point(426, 408)
        Me.BoutonVoir.Name = "BoutonVoir"
        Me.BoutonVoir.Size = New System.Drawing.Size(130, 30)
        Me.BoutonVoir.TabIndex = 50
        Me.BoutonVoir.Text = "voir"
        Me.BoutonVoir.UseVisualStyleBackColor = True
        '
        'BoutonVouloir
        '
        Me.BoutonVouloir.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BoutonVouloir.Location = New System.Drawing.Point(426, 444)
        Me.BoutonVouloir.Name = "BoutonVouloir"
        Me.BoutonVouloir.Size = New System.Drawing.Size(130, 30)
        Me.BoutonVouloir.TabIndex = 51
        Me.BoutonVouloir.Text = "vouloir"
        Me.BoutonVouloir.UseVisualStyleBackColor = True
        '
        'TroisiemeGroupeP
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(568, 486)
        Me.Controls.Add(Me.BoutonVouloir)
        Me.Controls.Add(Me.BoutonVoir)
        Me.Controls.Add(Me.BoutonVivre)
        Me.Controls.Add(Me.BoutonVenir)
        Me.Controls.Add(Me.BoutonValoir)
        Me.Controls.Add(Me.BoutonVaincre)
        Me.Controls.Add(Me.BoutonTraire)
        Me.Controls.Add(Me.BoutonSuivre)
        Me.Controls.Add(Me.BoutonServir)
        Me.Controls.Add(Me.BoutonSentir)
        Me.Controls.Add(Me.BoutonSavoir)
        Me.Controls.Add(Me.BoutonRompre)
        Me.Controls.Add(Me.BoutonRire)
        Me.Controls.Add(Me.BoutonRendre)
        Me.Controls.Add(Me.BoutonRecevoir)
        Me.Controls.Add(Me.BoutonPrendre)
        Me.Controls.Add(Me.BoutonPouvoir)
        Me.Controls.Add(Me.BoutonPlaire)
        Me.Controls.Add(Me.BoutonPeindre)
        Me.Controls.Add(Me.BoutonNaitre)
        Me.Controls.Add(Me.BoutonMouvoir)
        Me.Controls.Add(Me.BoutonMourir)
        Me.Controls.Add(Me.BoutonMoudre)
        Me.Controls.Add(Me.BoutonMettre)
        Me.Controls.Add(Me.BoutonLuire)
        Me.Controls.Add(Me.BoutonLire)
        Me.Controls.Add(Me.BoutonJoindre)
        Me.Controls.Add(Me.BoutonFuir)
        Me.Controls.Add(Me.BoutonFrire)
        Me.Controls.Add(Me.BoutonFaire)
        Me.Controls.Add(Me.BoutonEcrire)
        Me.Controls.Add(Me.BoutonDormir)
        Me.Controls.Add(Me.BoutonDire)
        Me.Controls.Add(Me.BoutonDevoir)
        Me.Controls.Add(Me.BoutonCueillir)
        Me.Controls.Add(Me.BoutonCroitre)
        Me.Controls.Add(Me.BoutonCroire)
        Me.Controls.Add(Me.BoutonCraindre)
        Me.Controls.Add(Me.BoutonCouvrir)
        Me.Controls.Add(Me.BoutonCourir)
        Me.Controls.Add(Me.BoutonCoudre)
        Me.Controls.Add(Me.BoutonConnaitre)
        Me.Controls.Add(Me.BoutonConduire)
        Me.Controls.Add(Me.BoutonConclure)
        Me.Controls.Add(Me.BoutonBouillir)
        Me.Controls.Add(Me.BoutonBoire)
        Me.Controls.Add(Me.BoutonBattre)
        Me.Controls.Add(Me.BoutonAsseoir)
        Me.Controls.Add(Me.BoutonAssaillir)
        Me.Controls.Add(Me.BoutonAller)
        Me.Controls.Add(Me.BoutonAcquerir)
        Me.Controls.Add(Me.BoutonAbsoudre)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "TroisiemeGroupeP"
        Me.Text = "Verbes du troisième groupe"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents BoutonAbsoudre As System.Windows.Forms.Button
    Friend WithEvents BoutonAcquerir As System.Windows.Forms.Button
    Friend WithEvents BoutonAller As System.Windows.Forms.Button
    Friend WithEvents BoutonAssaillir As System.Windows.Forms.Button
    Friend WithEvents BoutonAsseoir As System.Windows.Forms.Button
    Friend WithEvents BoutonBattre As System.Windows.Forms.Button
    Friend WithEvents BoutonBoire As System.Windows.Forms.Button
    Friend WithEvents BoutonBouillir As System.Windows.Forms.Button
    Friend WithEvents BoutonConclure As System.Windows.Forms.Button
    Friend WithEvents BoutonConduire As System.Windows.Forms.Button
    Friend WithEvents BoutonConnaitre As System.Windows.Forms.Button
    Friend WithEvents BoutonCoudre As System.Windows.Forms.Button
    Friend WithEvents BoutonCourir As System.Windows.Forms.Button
    Friend WithEvents BoutonCouvrir As System.Windows.Forms.Button
    Friend WithEvents BoutonCraindre As System.Windows.Forms.Button
    Friend WithEvents BoutonCroire As System.Windows.Forms.Button
    Friend WithEvents BoutonCroitre As System.Windows.Forms.Button
    Friend WithEvents BoutonCueillir As System.Windows.Forms.Button
    Friend WithEvents BoutonDevoir As System.Windows.Forms.Button
    Friend WithEvents BoutonDire As System.Windows.Forms.Button
    Friend WithEvents BoutonDormir As System.Windows.Forms.Button
    Friend WithEvents BoutonEcrire As System.Windows.Forms.Button
    Friend WithEvents BoutonFaire As System.Windows.Forms.Button
    Friend WithEvents BoutonFrire As System.Windows.Forms.Button
    Friend WithEvents BoutonFuir As System.Windows.Forms.Button
    Friend WithEvents BoutonJoindre As System.Windows.Forms.Button
    Friend WithEvents BoutonLire As System.Windows.Forms.Button
    Friend WithEvents BoutonLuire As System.Windows.Forms.Button
    Friend WithEvents BoutonMettre As System.Windows.Forms.Button
    Friend WithEvents BoutonMoudre As System.Windows.Forms.Button
    Friend WithEvents BoutonMourir As System.Windows.Forms.Button
    Friend WithEvents BoutonMouvoir As System.Windows.Forms.Button
    Friend WithEvents BoutonNaitre As System.Windows.Forms.Button
    Friend WithEvents BoutonPeindre As System.Windows.Forms.Button
    Friend WithEvents BoutonPlaire As System.Windows.Forms.Button
    Friend WithEvents BoutonPouvoir As System.Windows.Forms.Button
    Friend WithEvents BoutonPrendre As System.Windows.Forms.Button
    Friend WithEvents BoutonRecevoir As System.Windows.Forms.Button
    Friend WithEvents BoutonRendre As System.Windows.Forms.Button
    Friend WithEvents BoutonRire As System.Windows.Forms.Button
    Friend WithEvents BoutonRompre As System.Windows.Forms.Button
    Friend WithEvents BoutonSavoir As System.Windows.Forms.Button
    Friend WithEvents BoutonSentir As System.Windows.Forms.Button
    Friend WithEvents BoutonServir As System.Windows.Forms.Button
    Friend WithEvents BoutonSuivre As System.Windows.Forms.Button
    Friend WithEvents BoutonTraire As System.Windows.Forms.Button
    Friend WithEvents BoutonVaincre As System.Windows.Forms.Button
    Friend WithEvents BoutonValoir As System.Windows.Forms.Button
    Friend WithEvents BoutonVenir As System.Windows.Forms.Button
    Friend WithEvents BoutonVivre As System.Windows.Forms.Button
    Friend WithEvents BoutonVoir As System.Windows.Forms.Button
    Friend WithEvents BoutonVouloir As System.Windows.Forms.Button

End Class
