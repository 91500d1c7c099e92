<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PremierGroupeAutres2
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PremierGroupeAutres2))
        Me.ListeVerbesA = New System.Windows.Forms.ComboBox()
        Me.ListeVerbesC = New System.Windows.Forms.ComboBox()
        Me.ListeVerbesD = New System.Windows.Forms.ComboBox()
        Me.ListeVerbesE = New System.Windows.Forms.ComboBox()
        Me.ListeVerbesFG = New System.Windows.Forms.ComboBox()
        Me.ListeVerbesJL = New System.Windows.Forms.ComboBox()
        Me.ListeVerbesP = New System.Windows.Forms.ComboBox()
        Me.ListeVerbesR = New System.Windows.Forms.ComboBox()
        Me.ListeVerbesS = New System.Windows.Forms.ComboBox()
        Me.ListeVerbesTU = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.ListeVerbesB = New System.Windows.Forms.ComboBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.ListeVerbesHI = New System.Windows.Forms.ComboBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.ListeVerbesMO = New System.Windows.Forms.ComboBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.ListeVerbesV = New System.Windows.Forms.ComboBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ListeVerbesA
        '
        Me.ListeVerbesA.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.ListeVerbesA.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ListeVerbesA.BackColor = System.Drawing.SystemColors.Info
        Me.ListeVerbesA.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListeVerbesA.FormattingEnabled = True
        Me.ListeVerbesA.Items.AddRange(New Object() {"abandonner --> chanter", "abîmer --> chanter", "aboyer -->nettoyer", "abréger --> manger", "abroger --> manger", "accepter --> chanter", "accompagner --> chanter", "accrocher --> chanter ", "acheter --> acheter", "achever --> chanter", "acquiescer --> avancer", "additionner --> chanter", "adjuger --> manger", "admirer --> chanter", "adorer --> chanter", "afficher --> chanter", "affliger --> manger", "agacer --> avancer", "agencer --> avancer", "agréger --> manger", "aider --> chanter", "aimer --> chanter", "alléger --> manger", "allonger --> manger", "allumer --> chanter ", "aménager --> manger", "amener --> chanter", "amonceler --> appeler", "amorcer --> avancer", "amuser --> chanter", "annoncer --> avancer", "apitoyer --> nettoyer", "appeler --> appeler", "apporter --> chanter", "approcher --> chanter", "appuyer --> nettoyer", "arracher --> chanter", "arranger --> manger", "arrêter --> chanter", "arriver* --> chanter", "arroser --> chanter", "asperger --> manger", "assener --> chanter", "assiéger --> manger", "atermoyer --> nettoyer", "attaquer --> chanter", "atteler --> appeler", "avaler --> chanter", "avancer --> avancer", "avantager --> manger", "avérer --> chanter"})
        Me.ListeVerbesA.Location = New System.Drawing.Point(15, 42)
        Me.ListeVerbesA.Name = "ListeVerbesA"
        Me.ListeVerbesA.Size = New System.Drawing.Size(244, 30)
        Me.ListeVerbesA.Sorted = True
        Me.ListeVerbesA.TabIndex = 0
        '
        'ListeVerbesC
        '
        Me.ListeVerbesC.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.ListeVerbesC.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ListeVerbesC.BackColor = System.Drawing.SystemColors.Info
        Me.ListeVerbesC.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListeVerbesC.FormattingEnabled = True
        Me.ListeVerbesC.Items.AddRange(New Object() {"cacher --> chanter", "cacheter --> jeter", "cadencer --> avancer", "calculer --> chanter  ", "calmer --> chanter ", "calorifuger --> manger", "camper --> chanter  ", "caqueter --> jeter", "carreler --> appeler", "casser --> chanter   ", "céder --> chanter", "celer --> geler", "centrifuger --> manger", "chanceler --> appeler", "changer --> manger", "chanter --> chanter ", "charger --> manger ", "chasser  --> chanter   ", "chauffer --> chanter  ", "chercher --> chanter  ", "ciseler --> geler  ", "claquer --> chanter ", "cliqueter --> jeter", "coiffer --> chanter  ", "coincer --> avancer", "coller --> chanter", "colleter --> jeter", "colorier --> chanter   ", "commencer --> avancer", "commercer --> avancer", "commander --> chanter   ", "comparer --> chanter  ", "compléter --> chanter", "compter --> chanter  ", "concurrencer --> avancer", "congeler  --> geler", "conjuguer --> chanter", "consoler --> chanter", "considérer --> chanter", "continuer --> chanter ", "contrebalancer --> avancer", "converger --> manger", "copier --> chanter", "corriger --> manger   ", "corseter --> acheter ", "coucher --> chanter  ", "couler --> chanter  ", "courroucer --> avancer", "couper --> chanter  ", "cracher --> chanter ", "craqueler --> appeler ", "creuser --> chanter  ", "crever --> chanter", "crier --> chanter ", "crocheter --> acheter   ", "croiser --> chanter  "})
        Me.ListeVerbesC.Location = New System.Drawing.Point(15, 107)
        Me.ListeVerbesC.Name = "ListeVerbesC"
        Me.ListeVerbesC.Size = New System.Drawing.Size(244, 30)
        Me.ListeVerbesC.TabIndex = 2
        '
        'ListeVerbesD
        '
        Me.ListeVerbesD.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.ListeVerbesD.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ListeVerbesD.BackColor = System.Drawing.SystemColors.Info
        Me.ListeVerbesD.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListeVerbesD.FormattingEnabled = True
        Me.ListeVerbesD.Items.AddRange(New Object() {"danser --> chanter", "déblayer --> nettoyer", "débrancher --> chanter ", "débrayer --> nettoyer", "décacheter --> jeter", "décéder --> chanter", "déceler --> geler", "décharger --> manger", "déchiqueter --> jeter", "déchirer --> chanter", "décider --> chanter ", "déclarer --> chanter ", "décoincer --> avancer", "décoller --> chanter", "décolleter --> jeter", "décontenancer --> avancer", "décorer --> chanter ", "décourager --> manger", "dédicacer --> avancer", "dédommager --> manger", "défoncer --> avancer", "défrayer --> nettoyer", "dégager --> manger", "dégeler --> geler", "déglacer --> avancer", "dégorger --> manger", "déjeuner --> chanter ", "délacer --> avancer", "délayer --> nettoyer", "déloger --> manger", "demander --> chanter", "démanteler --> geler", "démarrer --> chanter ", "déménager --> manger", "démonter --> chanter ", "déneiger --> manger", "dénoncer --> avancer", "départager --> manger", "dépasser --> chanter", "dépecer --> avancer ", "dépenser --> chanter ", "déplacer --> avancer", "déplier --> chanter", "déployer --> nettoyer", "déranger --> manger", "déraper --> chanter ", "déroger --> manger ", "désagréger --> manger", "désamorcer --> avancer", "désavantager --> manger", "désengager --> manger", "désengorger --> manger", "déshabiller --> chanter", "désirer --> chanter ", "désobliger --> manger", "desserrer --> chanter", "détacher --> chanter", "dételer --> appeler ", "devancer --> avancer", "deviner --> chanter ", "dévisager --> manger", "dévisser --> chanter ", "dévorer --> chanter ", "dévoyer --> nettoyer", "dicter --> chanter", "dîner --> chanter ", "diriger --> manger", "discuter --> chanter ", "disputer --> chanter ", "distancer --> avancer", "distribuer --> chanter", "diverger --> manger ", "divorcer --> avancer", "donner --> chanter ", "doubler --> chanter "})
        Me.ListeVerbesD.Location = New System.Drawing.Point(274, 107)
        Me.ListeVerbesD.Name = "ListeVerbesD"
        Me.ListeVerbesD.Size = New System.Drawing.Size(244, 30)
        Me.ListeVerbesD.Sorted = True
        Me.ListeVerbesD.TabIndex = 3
        '
        'ListeVerbesE
        '
        Me.ListeVerbesE.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.ListeVerbesE.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ListeVerbesE.BackColor = System.Drawing.SystemColors.Info
        Me.ListeVerbesE.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListeVerbesE.FormattingEnabled = True
        Me.ListeVerbesE.Items.AddRange(New Object() {"échanger --> manger", "échapper --> chanter ", "écheveler --> appeler", "écarter --> chanter ", "écarteler --> geler", "éclairer --> chanter ", "éclater --> chanter ", "économiser --> chanter ", "écorcer --> avancer", "écouter --> chanter ", "écraser --> chanter ", "effacer --> avancer", "efforcer --> avancer", "effrayer --> nettoyer", "égayer --> nettoyer", "égorger --> manger", "égrener --> chanter", "élancer --> avancer", "élever --> chanter", "éloigner --> chanter", "émarger --> manger", "embêter --> chanter ", "embrasser --> chanter ", "embrayer --> nettoyer", "émerger --> manger", "émincer --> avancer", "emménager --> manger", "emmener --> chanter", "empaqueter --> jeter", "empêcher --> chanter", "employer --> nettoyer ", "emporter --> chanter ", "encourager --> manger", "endommager --> manger", "énerver  --> chanter ", "enfermer --> chanter ", "enfoncer --> avancer", "engager --> manger", "engoncer --> avancer", "engorger --> manger", "engranger --> manger", "engrener --> chanter", "enlever --> chanter", "enlacer --> avancer", "enneiger --> manger", "ennuyer --> nettoyer", "énoncer --> avancer", "enrager --> manger", "enrayer --> nettoyer", "enregistrer --> chanter ", "enrouler --> chanter", "ensemencer --> avancer", "ensorceler --> appeler ", "enterrer --> chanter ", "entourer --> chanter", "entrer* --> chanter ", "entrelacer --> avancer", "envisager --> manger", "envoyer --> nettoyer", "épicer --> avancer", "éplucher --> chanter ", "éponger --> manger", "ériger --> manger", "espacer --> avancer", "espérer --> chanter", "essayer --> nettoyer", "essuyer --> nettoyer", "étager --> manger ", "étaler --> chanter", "étayer --> nettoyer", "éternuer --> chanter", "étiqueter --> jeter ", "étudier --> chanter ", "évincer --> avancer", "exaucer --> avancer", "exercer --> avancer", "exiger --> manger", "expliquer --> chanter "})
        Me.ListeVerbesE.Location = New System.Drawing.Point(15, 172)
        Me.ListeVerbesE.Name = "ListeVerbesE"
        Me.ListeVerbesE.Size = New System.Drawing.Size(244, 30)
        Me.ListeVerbesE.TabIndex = 4
        '
        'ListeVerbesFG
        '
        Me.ListeVerbesFG.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.ListeVerbesFG.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ListeVerbesFG.BackColor = System.Drawing.SystemColors.Info
        Me.ListeVerbesFG.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListeVerbesFG.FormattingEnabled = True
        Me.ListeVerbesFG.Items.AddRange(New Object() {"fabriquer  --> chanter  ", "fâcher --> chanter  ", "fermer --> chanter ", "festoyer --> nettoyer ", "fêter --> chanter  ", "feuilleter --> jeter", "fiancer --> avancer", "ficeler --> appeler", "figer --> manger", "fileter --> acheter", "financer --> avancer", "flamboyer --> nettoyer", "foncer --> avancer", "foudroyer --> nettoyer", "fourrager --> manger", "fourvoyer --> nettoyer", "forger --> manger", "frapper --> chanter", "frayer --> nettoyer", "froncer --> avancer", "frotter --> chanter", "fumer --> chanter", "fureter --> acheter", "fustiger --> manger", "gager --> manger", "gagner --> chanter", "galoper --> chanter", "gamberger --> manger", "gangrener --> chanter", "garder --> chanter", "geler --> geler", "gêner --> chanter", "gérer --> chanter", "gercer --> avancer", "glacer --> avancer", "gommer --> chanter", "gonfler --> chanter", "gorger --> manger", "goûter --> chanter", "gratter --> chanter", "grener --> chanter", "grever --> chanter", "griffer --> chanter", "grignoter --> chanter", "grillager --> manger", "grimacer --> avancer", "grincer --> avancer", "gronder --> chanter", "gruger --> manger", "guetter --> chanter", "guerroyer --> nettoyer"})
        Me.ListeVerbesFG.Location = New System.Drawing.Point(274, 172)
        Me.ListeVerbesFG.Name = "ListeVerbesFG"
        Me.ListeVerbesFG.Size = New System.Drawing.Size(244, 30)
        Me.ListeVerbesFG.TabIndex = 5
        '
        'ListeVerbesJL
        '
        Me.ListeVerbesJL.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.ListeVerbesJL.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ListeVerbesJL.BackColor = System.Drawing.SystemColors.Info
        Me.ListeVerbesJL.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListeVerbesJL.FormattingEnabled = True
        Me.ListeVerbesJL.Items.AddRange(New Object() {"jardiner --> chanter", "jauger --> manger", "jeter --> jeter", "jouer --> chanter", "juger --> manger", "jumeler --> appeler", "jurer --> chanter", "lacer --> avancer", "lancer --> avancer", "langer --> manger", "larmoyer --> nettoyer", "laver --> chanter", "lécher --> chanter", "léguer --> chanter", "lever --> chanter", "libérer --> chanter", "limoger --> manger", "loger --> manger", "loger --> manger", "louanger --> manger", "louvoyer --> nettoyer"})
        Me.ListeVerbesJL.Location = New System.Drawing.Point(274, 237)
        Me.ListeVerbesJL.Name = "ListeVerbesJL"
        Me.ListeVerbesJL.Size = New System.Drawing.Size(244, 30)
        Me.ListeVerbesJL.TabIndex = 7
        '
        'ListeVerbesP
        '
        Me.ListeVerbesP.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.ListeVerbesP.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ListeVerbesP.BackColor = System.Drawing.SystemColors.Info
        Me.ListeVerbesP.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListeVerbesP.FormattingEnabled = True
        Me.ListeVerbesP.Items.AddRange(New Object() {"pagayer --> nettoyer", "pailleter --> jeter", "parachever --> chanter", "parler --> chanter ", "parsemer --> chanter", "partager --> manger", "passer* --> chanter", "patauger --> manger ", "payer --> nettoyer", "pêcher --> chanter", "pédaler --> chanter", "peigner --> chanter", "peler --> geler", "pelleter --> jeter", "pencher --> chanter", "penser --> chanter", "percer --> avancer", "peser --> chanter", "péter --> chanter", "piéger --> manger", "piger --> manger", "pincer --> avancer ", "placer --> avancer", "planter --> chanter", "pleurer --> chanter", "plonger --> manger", "ployer --> nettoyer", "policer --> avancer", "poncer --> avancer", "poser --> chanter", "posséder --> chanter", "pousser --> chanter", "préfacer --> avancer", "préférer --> chanter", "préjuger --> manger", "prélever --> chanter", "préparer --> chanter", "présager --> manger", "procéder --> chanter", "projeter --> jeter", "prolonger --> manger", "promener --> chanter", "prononcer --> avancer", "propager --> manger", "protéger --> manger", "purger --> manger"})
        Me.ListeVerbesP.Location = New System.Drawing.Point(274, 302)
        Me.ListeVerbesP.Name = "ListeVerbesP"
        Me.ListeVerbesP.Size = New System.Drawing.Size(244, 30)
        Me.ListeVerbesP.TabIndex = 9
        '
        'ListeVerbesR
        '
        Me.ListeVerbesR.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.ListeVerbesR.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ListeVerbesR.BackColor = System.Drawing.SystemColors.Info
        Me.ListeVerbesR.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListeVerbesR.FormattingEnabled = True
        Me.ListeVerbesR.Items.AddRange(New Object() {"racheter --> acheter", "rager --> manger", "râler --> chanter", "rallonger --> manger", "ramener --> chanter", "ramper --> chanter ", "ranger --> manger", "rapiécer --> avancer", "rappeler --> appeler", "rapporter --> chanter ", "rater --> chanter ", "râteler --> appeler", "ravager --> manger", "rayer --> nettoyer", "réarranger --> manger", "receler --> geler", "réciter --> chanter ", "recharger --> manger", "récupérer --> chanter", "recommencer --> avancer", "recopier --> chanter", "rédiger --> manger", "référencer --> avancer", "refléter --> chanter", "regarder --> chanter ", "régler --> chanter", "régner --> chanter", "regorger --> manger", "rejeter --> jeter", "relancer --> avancer", "relayer --> nettoyer", "relever --> chanter", "relier --> chanter ", "reloger --> manger", "remblayer --> nettoyer", "remmener --> chanter", "remplacer --> avancer", "renfoncer --> avancer", "renoncer --> avancer", "renouveler --> appeler", "rentrer* --> chanter", "renvoyer --> nettoyer", "réparer --> chanter", "répéter --> chanter", "replacer --> avancer", "replonger --> manger", "respirer --> chanter", "ressourcer --> avancer", "retracer --> avancer", "retrouver --> chanter", "réveiller --> chanter", "révéler --> chanter", "rêver --> chanter", "rincer --> avancer", "riveter --> jeter", "romancer --> avancer", "ronger --> manger", "rouler --> chanter", "rudoyer --> nettoyer"})
        Me.ListeVerbesR.Location = New System.Drawing.Point(17, 367)
        Me.ListeVerbesR.Name = "ListeVerbesR"
        Me.ListeVerbesR.Size = New System.Drawing.Size(242, 30)
        Me.ListeVerbesR.TabIndex = 10
        '
        'ListeVerbesS
        '
        Me.ListeVerbesS.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.ListeVerbesS.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ListeVerbesS.BackColor = System.Drawing.SystemColors.Info
        Me.ListeVerbesS.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListeVerbesS.FormattingEnabled = True
        Me.ListeVerbesS.Items.AddRange(New Object() {"saccager --> manger", "saler --> chanter", "saucer --> avancer", "sauter --> chanter", "sauver  --> chanter", "siéger --> manger", "semer --> chanter", "signer --> chanter", "singer --> manger", "songer --> manger", "sonner --> chanter", "soudoyer --> nettoyer", "souffler --> chanter", "soulager --> manger", "soulever --> chanter", "soupeser --> chanter", "submerger --> manger", "succéder --> chanter", "sucer --> avancer", "suggérer --> chanter", "surcharger --> manger", "surélever --> chanter", "surmener --> chanter", "surprotéger --> manger", "surveiller --> chanter"})
        Me.ListeVerbesS.Location = New System.Drawing.Point(274, 367)
        Me.ListeVerbesS.Name = "ListeVerbesS"
        Me.ListeVerbesS.Size = New System.Drawing.Size(243, 30)
        Me.ListeVerbesS.TabIndex = 11
        '
        'ListeVerbesTU
        '
        Me.ListeVerbesTU.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.ListeVerbesTU.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ListeVerbesTU.BackColor = System.Drawing.SystemColors.Info
        Me.ListeVerbesTU.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListeVerbesTU.FormattingEnabled = True
        Me.ListeVerbesTU.Items.AddRange(New Object() {"tancer --> avancer", "taper --> chanter", "téléphoner --> chanter", "terminer --> chanter", "téter --> chanter", "tirer --> chanter", "tomber* --> chanter", "toucher --> chanter", "tourner --> chanter", "tournoyer --> nettoyer", "tousser --> chanter", "tracer --> avancer", "transférer --> chanter", "transiger --> manger", "transpercer --> avancer", "travailler --> chanter", "tricher --> chanter", "tuer --> chanter", "tutoyer --> nettoyer", "utiliser --> chanter"})
        Me.ListeVerbesTU.Location = New System.Drawing.Point(17, 432)
        Me.ListeVerbesTU.Name = "ListeVerbesTU"
        Me.ListeVerbesTU.Size = New System.Drawing.Size(244, 30)
        Me.ListeVerbesTU.TabIndex = 12
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(122, 21)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(20, 19)
        Me.Label1.TabIndex = 67
        Me.Label1.Text = "A"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(122, 85)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(21, 19)
        Me.Label2.TabIndex = 68
        Me.Label2.Text = "C"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label3.Location = New System.Drawing.Point(378, 85)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(21, 19)
        Me.Label3.TabIndex = 69
        Me.Label3.Text = "D"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label4.Location = New System.Drawing.Point(122, 150)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(20, 19)
        Me.Label4.TabIndex = 70
        Me.Label4.Text = "E"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label5.Location = New System.Drawing.Point(364, 150)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(44, 19)
        Me.Label5.TabIndex = 71
        Me.Label5.Text = "F - G"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label6.Location = New System.Drawing.Point(364, 213)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(45, 19)
        Me.Label6.TabIndex = 72
        Me.Label6.Text = "J - L "
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label7.Location = New System.Drawing.Point(378, 279)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(20, 19)
        Me.Label7.TabIndex = 73
        Me.Label7.Text = "P"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label8.Location = New System.Drawing.Point(122, 345)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(21, 19)
        Me.Label8.TabIndex = 74
        Me.Label8.Text = "R"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label9.Location = New System.Drawing.Point(378, 345)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(20, 19)
        Me.Label9.TabIndex = 75
        Me.Label9.Text = "S"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label10.Location = New System.Drawing.Point(122, 410)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(44, 19)
        Me.Label10.TabIndex = 76
        Me.Label10.Text = "T - U"
        '
        'ListeVerbesB
        '
        Me.ListeVerbesB.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.ListeVerbesB.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ListeVerbesB.BackColor = System.Drawing.SystemColors.Info
        Me.ListeVerbesB.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListeVerbesB.FormattingEnabled = True
        Me.ListeVerbesB.Items.AddRange(New Object() {"baigner  --> chanter", "bâiller  --> chanter", "baisser  --> chanter", "balancer --> avancer", "balayer --> nettoyer", "barrer  --> chanter", "basculer  --> chanter", "bavarder  --> chanter", "baver  --> chanter", "bayer --> nettoyer", "becqueter --> jeter", "bégayer --> nettoyer", "béqueter --> jeter", "bercer --> avancer", "blesser  --> chanter", "bosseler --> appeler", "botteler --> appeler", "bouder  --> chanter", "bouger --> manger", "bourreler --> appeler", "boutonner --> chanter", "brayer --> nettoyer", "breveter --> jeter", "bricoler  --> chanter", "bridger --> manger", "briqueter --> jeter", "broyer --> nettoyer"})
        Me.ListeVerbesB.Location = New System.Drawing.Point(274, 42)
        Me.ListeVerbesB.Name = "ListeVerbesB"
        Me.ListeVerbesB.Size = New System.Drawing.Size(244, 30)
        Me.ListeVerbesB.TabIndex = 1
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label11.Location = New System.Drawing.Point(378, 21)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(21, 19)
        Me.Label11.TabIndex = 81
        Me.Label11.Text = "B"
        '
        'ListeVerbesHI
        '
        Me.ListeVerbesHI.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.ListeVerbesHI.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ListeVerbesHI.BackColor = System.Drawing.SystemColors.Info
        Me.ListeVerbesHI.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListeVerbesHI.FormattingEnabled = True
        Me.ListeVerbesHI.Items.AddRange(New Object() {"habiller --> chanter", "habiter --> chanter", "haleter --> acheter", "héberger --> manger", "hurler --> chanter", "hydrofuger --> manger", "ignifuger --> manger", "imaginer --> chanter", "immerger --> manger", "imprimer --> chanter", "infliger --> manger", "inquiéter --> chanter", "insérer --> chanter", "installer --> chanter", "intégrer --> chanter", "interpréter --> chanter", "interroger --> manger", "inventer --> chanter", "inviter --> chanter"})
        Me.ListeVerbesHI.Location = New System.Drawing.Point(15, 237)
        Me.ListeVerbesHI.Name = "ListeVerbesHI"
        Me.ListeVerbesHI.Size = New System.Drawing.Size(244, 30)
        Me.ListeVerbesHI.TabIndex = 6
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label12.Location = New System.Drawing.Point(108, 213)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(38, 19)
        Me.Label12.TabIndex = 83
        Me.Label12.Text = "H - I"
        '
        'ListeVerbesMO
        '
        Me.ListeVerbesMO.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.ListeVerbesMO.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ListeVerbesMO.BackColor = System.Drawing.SystemColors.Info
        Me.ListeVerbesMO.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListeVerbesMO.FormattingEnabled = True
        Me.ListeVerbesMO.Items.AddRange(New Object() {"mâcher --> chanter", "malmener --> chanter", "manger --> manger ", "manigancer --> avancer", "manquer --> chanter", "marcher --> chanter", "marteler --> geler", "méjuger --> manger", "mélanger --> manger", "ménager --> manger", "mener --> chanter", "mesurer --> chanter", "mitiger --> manger", "modeler --> geler", "monnayer --> nettoyer", "monter --> chanter", "montrer --> chanter", "nager --> manger", "naufrager --> manger", "négliger --> manger", "nettoyer --> nettoyer", "noyer --> nettoyer", "obliger --> manger", "octroyer --> nettoyer", "ombrager --> manger", "ondoyer --> nettoyer", "opérer --> chanter", "oublier --> chanter ", "outrager --> manger", "ouvrager --> manger"})
        Me.ListeVerbesMO.Location = New System.Drawing.Point(15, 302)
        Me.ListeVerbesMO.Name = "ListeVerbesMO"
        Me.ListeVerbesMO.Size = New System.Drawing.Size(244, 30)
        Me.ListeVerbesMO.TabIndex = 8
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label13.Location = New System.Drawing.Point(108, 279)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(47, 19)
        Me.Label13.TabIndex = 85
        Me.Label13.Text = "M - O"
        '
        'ListeVerbesV
        '
        Me.ListeVerbesV.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.ListeVerbesV.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ListeVerbesV.BackColor = System.Drawing.SystemColors.Info
        Me.ListeVerbesV.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListeVerbesV.FormattingEnabled = True
        Me.ListeVerbesV.Items.AddRange(New Object() {"vendanger --> manger", "venger --> manger", "vérifier --> chanter", "vidanger --> manger", "vider --> chanter", "violacer --> avancer", "voler --> chanter", "voleter --> jeter", "voltiger --> manger", "vouvoyer --> nettoyer", "voyager --> manger", "zézayer --> nettoyer"})
        Me.ListeVerbesV.Location = New System.Drawing.Point(274, 432)
        Me.ListeVerbesV.Name = "ListeVerbesV"
        Me.ListeVerbesV.Size = New System.Drawing.Size(242, 30)
        Me.ListeVerbesV.Sorted = True
        Me.ListeVerbesV.TabIndex = 13
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label14.Location = New System.Drawing.Point(364, 410)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(46, 19)
        Me.Label14.TabIndex = 87
        Me.Label14.Text = " V - Z"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.ListeVerbesB)
        Me.GroupBox1.Controls.Add(Me.ListeVerbesA)
        Me.GroupBox1.Controls.Add(Me.Label14)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.ListeVerbesV)
        Me.GroupBox1.Controls.Add(Me.Label11)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.Label13)
        Me.GroupBox1.Controls.Add(Me.ListeVerbesTU)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.ListeVerbesC)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.ListeVerbesS)
        Me.GroupBox1.Controls.Add(Me.ListeVerbesMO)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.ListeVerbesR)
        Me.GroupBox1.Controls.Add(Me.Label12)
        Me.GroupBox1.Controls.Add(Me.ListeVerbesD)
        Me.GroupBox1.Controls.Add(Me.ListeVerbesHI)
        Me.GroupBox1.Controls.Add(Me.ListeVerbesP)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.ListeVerbesE)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.ListeVerbesFG)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.ListeVerbesJL)
        Me.GroupBox1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(531, 489)
        Me.GroupBox1.TabIndex = 91
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Choisir un verbe"
        '
        'PremierGroupeAutres2
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(554, 512)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "PremierGroupeAutres2"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Verbes du premier groupe"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ListeVerbesA As System.Windows.Forms.ComboBox
    Friend WithEvents ListeVerbesC As System.Windows.Forms.ComboBox
    Friend WithEvents ListeVerbesD As System.Windows.Forms.ComboBox
    Friend WithEvents ListeVerbesE As System.Windows.Forms.ComboBox
    Friend WithEvents ListeVerbesFG As System.Windows.Forms.ComboBox
    Friend WithEvents ListeVerbesJL As System.Windows.Forms.ComboBox
    Friend WithEvents ListeVerbesP As System.Windows.Forms.ComboBox
    Friend WithEvents ListeVerbesR As System.Windows.Forms.ComboBox
    Friend WithEvents ListeVerbesS As System.Windows.Forms.ComboBox
    Friend WithEvents ListeVerbesTU As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents ListeVerbesB As System.Windows.Forms.ComboBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents ListeVerbesHI As System.Windows.Forms.ComboBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents ListeVerbesMO As System.Windows.Forms.ComboBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents ListeVerbesV As System.Windows.Forms.ComboBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox

End Class
