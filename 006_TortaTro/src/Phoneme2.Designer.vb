<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Phoneme2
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
        Me.BtnRAZ = New System.Windows.Forms.Button()
        Me.EnregistrerConfig = New System.Windows.Forms.Button()
        Me.ChargerCouleur = New System.Windows.Forms.Button()
        Me.BtnDeselectionner = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.souligne = New System.Windows.Forms.CheckBox()
        Me.gras = New System.Windows.Forms.CheckBox()
        Me.col = New System.Windows.Forms.CheckBox()
        Me.Panel35 = New System.Windows.Forms.Panel()
        Me.CouleurPL = New System.Windows.Forms.Button()
        Me.CheckBoxPL = New System.Windows.Forms.CheckBox()
        Me.Panel34 = New System.Windows.Forms.Panel()
        Me.CouleurGL = New System.Windows.Forms.Button()
        Me.CheckBoxGL = New System.Windows.Forms.CheckBox()
        Me.Panel15 = New System.Windows.Forms.Panel()
        Me.CouleurFL = New System.Windows.Forms.Button()
        Me.CheckBoxFL = New System.Windows.Forms.CheckBox()
        Me.Panel17 = New System.Windows.Forms.Panel()
        Me.CouleurBL = New System.Windows.Forms.Button()
        Me.CheckBoxBL = New System.Windows.Forms.CheckBox()
        Me.Panel18 = New System.Windows.Forms.Panel()
        Me.CouleurVR = New System.Windows.Forms.Button()
        Me.CheckBoxVR = New System.Windows.Forms.CheckBox()
        Me.Panel19 = New System.Windows.Forms.Panel()
        Me.CouleurTL = New System.Windows.Forms.Button()
        Me.CheckBoxTL = New System.Windows.Forms.CheckBox()
        Me.Panel20 = New System.Windows.Forms.Panel()
        Me.CouleurCL = New System.Windows.Forms.Button()
        Me.CheckBoxCL = New System.Windows.Forms.CheckBox()
        Me.Panel22 = New System.Windows.Forms.Panel()
        Me.Panel23 = New System.Windows.Forms.Panel()
        Me.CouleurTR = New System.Windows.Forms.Button()
        Me.CheckBoxTR = New System.Windows.Forms.CheckBox()
        Me.Panel16 = New System.Windows.Forms.Panel()
        Me.CouleurMuette = New System.Windows.Forms.Button()
        Me.CheckBoxMuette = New System.Windows.Forms.CheckBox()
        Me.Panel12 = New System.Windows.Forms.Panel()
        Me.CouleurPR = New System.Windows.Forms.Button()
        Me.CheckBoxPR = New System.Windows.Forms.CheckBox()
        Me.Panel13 = New System.Windows.Forms.Panel()
        Me.CouleurFR = New System.Windows.Forms.Button()
        Me.CheckBoxFR = New System.Windows.Forms.CheckBox()
        Me.Panel10 = New System.Windows.Forms.Panel()
        Me.CouleurCR = New System.Windows.Forms.Button()
        Me.CheckBoxCR = New System.Windows.Forms.CheckBox()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.CouleurDR = New System.Windows.Forms.Button()
        Me.CheckBoxDR = New System.Windows.Forms.CheckBox()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.CouleurGR = New System.Windows.Forms.Button()
        Me.CheckBoxGR = New System.Windows.Forms.CheckBox()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.CouleurBR = New System.Windows.Forms.Button()
        Me.CheckBoxBR = New System.Windows.Forms.CheckBox()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.ChargerSelection = New System.Windows.Forms.Button()
        Me.EnregistrerSelection = New System.Windows.Forms.Button()
        Me.GroupBox1.SuspendLayout()
        Me.Panel35.SuspendLayout()
        Me.Panel34.SuspendLayout()
        Me.Panel15.SuspendLayout()
        Me.Panel17.SuspendLayout()
        Me.Panel18.SuspendLayout()
        Me.Panel19.SuspendLayout()
        Me.Panel20.SuspendLayout()
        Me.Panel23.SuspendLayout()
        Me.Panel16.SuspendLayout()
        Me.Panel12.SuspendLayout()
        Me.Panel13.SuspendLayout()
        Me.Panel10.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'BtnRAZ
        '
        Me.BtnRAZ.Location = New System.Drawing.Point(514, 22)
        Me.BtnRAZ.Name = "BtnRAZ"
        Me.BtnRAZ.Size = New System.Drawing.Size(133, 27)
        Me.BtnRAZ.TabIndex = 92
        Me.BtnRAZ.Text = "Effacer la mise en forme"
        Me.BtnRAZ.UseVisualStyleBackColor = True
        '
        'EnregistrerConfig
        '
        Me.EnregistrerConfig.Location = New System.Drawing.Point(6, 65)
        Me.EnregistrerConfig.Name = "EnregistrerConfig"
        Me.EnregistrerConfig.Size = New System.Drawing.Size(103, 47)
        Me.EnregistrerConfig.TabIndex = 91
        Me.EnregistrerConfig.Text = "Enregistrer les couleurs"
        Me.EnregistrerConfig.UseVisualStyleBackColor = True
        '
        'ChargerCouleur
        '
        Me.ChargerCouleur.Location = New System.Drawing.Point(6, 12)
        Me.ChargerCouleur.Name = "ChargerCouleur"
        Me.ChargerCouleur.Size = New System.Drawing.Size(103, 47)
        Me.ChargerCouleur.TabIndex = 90
        Me.ChargerCouleur.Text = "Charger les couleurs"
        Me.ChargerCouleur.UseVisualStyleBackColor = True
        '
        'BtnDeselectionner
        '
        Me.BtnDeselectionner.Location = New System.Drawing.Point(514, 58)
        Me.BtnDeselectionner.Name = "BtnDeselectionner"
        Me.BtnDeselectionner.Size = New System.Drawing.Size(133, 27)
        Me.BtnDeselectionner.TabIndex = 89
        Me.BtnDeselectionner.Text = "Déselectionner tout"
        Me.BtnDeselectionner.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.souligne)
        Me.GroupBox1.Controls.Add(Me.gras)
        Me.GroupBox1.Controls.Add(Me.col)
        Me.GroupBox1.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(239, 20)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(269, 63)
        Me.GroupBox1.TabIndex = 87
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Affichage des sons"
        '
        'souligne
        '
        Me.souligne.AutoSize = True
        Me.souligne.Location = New System.Drawing.Point(174, 26)
        Me.souligne.Name = "souligne"
        Me.souligne.Size = New System.Drawing.Size(88, 22)
        Me.souligne.TabIndex = 2
        Me.souligne.Text = "Souligné"
        Me.souligne.UseVisualStyleBackColor = True
        '
        'gras
        '
        Me.gras.AutoSize = True
        Me.gras.Checked = True
        Me.gras.CheckState = System.Windows.Forms.CheckState.Checked
        Me.gras.Location = New System.Drawing.Point(102, 25)
        Me.gras.Name = "gras"
        Me.gras.Size = New System.Drawing.Size(61, 22)
        Me.gras.TabIndex = 1
        Me.gras.Text = "Gras"
        Me.gras.UseVisualStyleBackColor = True
        '
        'col
        '
        Me.col.AutoSize = True
        Me.col.Checked = True
        Me.col.CheckState = System.Windows.Forms.CheckState.Checked
        Me.col.Location = New System.Drawing.Point(15, 26)
        Me.col.Name = "col"
        Me.col.Size = New System.Drawing.Size(81, 22)
        Me.col.TabIndex = 0
        Me.col.Text = "Couleur"
        Me.col.UseVisualStyleBackColor = True
        '
        'Panel35
        '
        Me.Panel35.BackColor = System.Drawing.Color.Honeydew
        Me.Panel35.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel35.Controls.Add(Me.CouleurPL)
        Me.Panel35.Controls.Add(Me.CheckBoxPL)
        Me.Panel35.Location = New System.Drawing.Point(203, 200)
        Me.Panel35.Name = "Panel35"
        Me.Panel35.Size = New System.Drawing.Size(190, 41)
        Me.Panel35.TabIndex = 83
        '
        'CouleurPL
        '
        Me.CouleurPL.BackColor = System.Drawing.Color.Red
        Me.CouleurPL.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CouleurPL.Location = New System.Drawing.Point(162, 5)
        Me.CouleurPL.Name = "CouleurPL"
        Me.CouleurPL.Size = New System.Drawing.Size(20, 20)
        Me.CouleurPL.TabIndex = 52
        Me.CouleurPL.UseVisualStyleBackColor = False
        '
        'CheckBoxPL
        '
        Me.CheckBoxPL.AutoSize = True
        Me.CheckBoxPL.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxPL.Location = New System.Drawing.Point(8, 5)
        Me.CheckBoxPL.Name = "CheckBoxPL"
        Me.CheckBoxPL.Size = New System.Drawing.Size(39, 22)
        Me.CheckBoxPL.TabIndex = 15
        Me.CheckBoxPL.Text = "pl"
        Me.CheckBoxPL.UseVisualStyleBackColor = True
        '
        'Panel34
        '
        Me.Panel34.BackColor = System.Drawing.Color.Honeydew
        Me.Panel34.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel34.Controls.Add(Me.CouleurGL)
        Me.Panel34.Controls.Add(Me.CheckBoxGL)
        Me.Panel34.Location = New System.Drawing.Point(7, 200)
        Me.Panel34.Name = "Panel34"
        Me.Panel34.Size = New System.Drawing.Size(190, 41)
        Me.Panel34.TabIndex = 81
        '
        'CouleurGL
        '
        Me.CouleurGL.BackColor = System.Drawing.Color.Red
        Me.CouleurGL.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CouleurGL.Location = New System.Drawing.Point(161, 5)
        Me.CouleurGL.Name = "CouleurGL"
        Me.CouleurGL.Size = New System.Drawing.Size(20, 20)
        Me.CouleurGL.TabIndex = 50
        Me.CouleurGL.UseVisualStyleBackColor = False
        '
        'CheckBoxGL
        '
        Me.CheckBoxGL.AutoSize = True
        Me.CheckBoxGL.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxGL.Location = New System.Drawing.Point(6, 5)
        Me.CheckBoxGL.Name = "CheckBoxGL"
        Me.CheckBoxGL.Size = New System.Drawing.Size(39, 22)
        Me.CheckBoxGL.TabIndex = 15
        Me.CheckBoxGL.Text = "gl"
        Me.CheckBoxGL.UseVisualStyleBackColor = True
        '
        'Panel15
        '
        Me.Panel15.BackColor = System.Drawing.Color.Honeydew
        Me.Panel15.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel15.Controls.Add(Me.CouleurFL)
        Me.Panel15.Controls.Add(Me.CheckBoxFL)
        Me.Panel15.Location = New System.Drawing.Point(400, 153)
        Me.Panel15.Name = "Panel15"
        Me.Panel15.Size = New System.Drawing.Size(190, 41)
        Me.Panel15.TabIndex = 78
        '
        'CouleurFL
        '
        Me.CouleurFL.BackColor = System.Drawing.Color.Red
        Me.CouleurFL.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CouleurFL.Location = New System.Drawing.Point(163, 5)
        Me.CouleurFL.Name = "CouleurFL"
        Me.CouleurFL.Size = New System.Drawing.Size(20, 20)
        Me.CouleurFL.TabIndex = 52
        Me.CouleurFL.UseVisualStyleBackColor = False
        '
        'CheckBoxFL
        '
        Me.CheckBoxFL.AutoSize = True
        Me.CheckBoxFL.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxFL.Location = New System.Drawing.Point(6, 6)
        Me.CheckBoxFL.Name = "CheckBoxFL"
        Me.CheckBoxFL.Size = New System.Drawing.Size(34, 22)
        Me.CheckBoxFL.TabIndex = 22
        Me.CheckBoxFL.Text = "fl"
        Me.CheckBoxFL.UseVisualStyleBackColor = True
        '
        'Panel17
        '
        Me.Panel17.BackColor = System.Drawing.Color.Honeydew
        Me.Panel17.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel17.Controls.Add(Me.CouleurBL)
        Me.Panel17.Controls.Add(Me.CheckBoxBL)
        Me.Panel17.Location = New System.Drawing.Point(7, 153)
        Me.Panel17.Name = "Panel17"
        Me.Panel17.Size = New System.Drawing.Size(190, 41)
        Me.Panel17.TabIndex = 77
        '
        'CouleurBL
        '
        Me.CouleurBL.BackColor = System.Drawing.Color.Red
        Me.CouleurBL.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CouleurBL.Location = New System.Drawing.Point(161, 5)
        Me.CouleurBL.Name = "CouleurBL"
        Me.CouleurBL.Size = New System.Drawing.Size(20, 20)
        Me.CouleurBL.TabIndex = 17
        Me.CouleurBL.UseVisualStyleBackColor = False
        '
        'CheckBoxBL
        '
        Me.CheckBoxBL.AutoSize = True
        Me.CheckBoxBL.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxBL.Location = New System.Drawing.Point(6, 6)
        Me.CheckBoxBL.Name = "CheckBoxBL"
        Me.CheckBoxBL.Size = New System.Drawing.Size(39, 22)
        Me.CheckBoxBL.TabIndex = 19
        Me.CheckBoxBL.Text = "bl"
        Me.CheckBoxBL.UseVisualStyleBackColor = True
        '
        'Panel18
        '
        Me.Panel18.BackColor = System.Drawing.Color.Linen
        Me.Panel18.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel18.Controls.Add(Me.CouleurVR)
        Me.Panel18.Controls.Add(Me.CheckBoxVR)
        Me.Panel18.Location = New System.Drawing.Point(203, 106)
        Me.Panel18.Name = "Panel18"
        Me.Panel18.Size = New System.Drawing.Size(190, 41)
        Me.Panel18.TabIndex = 76
        '
        'CouleurVR
        '
        Me.CouleurVR.BackColor = System.Drawing.Color.Red
        Me.CouleurVR.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CouleurVR.Location = New System.Drawing.Point(162, 9)
        Me.CouleurVR.Name = "CouleurVR"
        Me.CouleurVR.Size = New System.Drawing.Size(20, 20)
        Me.CouleurVR.TabIndex = 52
        Me.CouleurVR.UseVisualStyleBackColor = False
        '
        'CheckBoxVR
        '
        Me.CheckBoxVR.AutoSize = True
        Me.CheckBoxVR.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxVR.Location = New System.Drawing.Point(8, 9)
        Me.CheckBoxVR.Name = "CheckBoxVR"
        Me.CheckBoxVR.Size = New System.Drawing.Size(39, 22)
        Me.CheckBoxVR.TabIndex = 16
        Me.CheckBoxVR.Text = "vr"
        Me.CheckBoxVR.UseVisualStyleBackColor = True
        '
        'Panel19
        '
        Me.Panel19.BackColor = System.Drawing.Color.Honeydew
        Me.Panel19.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel19.Controls.Add(Me.CouleurTL)
        Me.Panel19.Controls.Add(Me.CheckBoxTL)
        Me.Panel19.Location = New System.Drawing.Point(400, 200)
        Me.Panel19.Name = "Panel19"
        Me.Panel19.Size = New System.Drawing.Size(190, 41)
        Me.Panel19.TabIndex = 75
        '
        'CouleurTL
        '
        Me.CouleurTL.BackColor = System.Drawing.Color.Red
        Me.CouleurTL.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CouleurTL.Location = New System.Drawing.Point(163, 5)
        Me.CouleurTL.Name = "CouleurTL"
        Me.CouleurTL.Size = New System.Drawing.Size(20, 20)
        Me.CouleurTL.TabIndex = 52
        Me.CouleurTL.UseVisualStyleBackColor = False
        '
        'CheckBoxTL
        '
        Me.CheckBoxTL.AutoSize = True
        Me.CheckBoxTL.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxTL.Location = New System.Drawing.Point(6, 5)
        Me.CheckBoxTL.Name = "CheckBoxTL"
        Me.CheckBoxTL.Size = New System.Drawing.Size(34, 22)
        Me.CheckBoxTL.TabIndex = 21
        Me.CheckBoxTL.Text = "tl"
        Me.CheckBoxTL.UseVisualStyleBackColor = True
        '
        'Panel20
        '
        Me.Panel20.BackColor = System.Drawing.Color.Honeydew
        Me.Panel20.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel20.Controls.Add(Me.CouleurCL)
        Me.Panel20.Controls.Add(Me.CheckBoxCL)
        Me.Panel20.Location = New System.Drawing.Point(203, 153)
        Me.Panel20.Name = "Panel20"
        Me.Panel20.Size = New System.Drawing.Size(190, 41)
        Me.Panel20.TabIndex = 72
        '
        'CouleurCL
        '
        Me.CouleurCL.BackColor = System.Drawing.Color.Red
        Me.CouleurCL.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CouleurCL.Location = New System.Drawing.Point(162, 5)
        Me.CouleurCL.Name = "CouleurCL"
        Me.CouleurCL.Size = New System.Drawing.Size(20, 20)
        Me.CouleurCL.TabIndex = 52
        Me.CouleurCL.UseVisualStyleBackColor = False
        '
        'CheckBoxCL
        '
        Me.CheckBoxCL.AutoSize = True
        Me.CheckBoxCL.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxCL.Location = New System.Drawing.Point(8, 6)
        Me.CheckBoxCL.Name = "CheckBoxCL"
        Me.CheckBoxCL.Size = New System.Drawing.Size(38, 22)
        Me.CheckBoxCL.TabIndex = 20
        Me.CheckBoxCL.Text = "cl"
        Me.CheckBoxCL.UseVisualStyleBackColor = True
        '
        'Panel22
        '
        Me.Panel22.BackColor = System.Drawing.Color.Linen
        Me.Panel22.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel22.Location = New System.Drawing.Point(400, 106)
        Me.Panel22.Name = "Panel22"
        Me.Panel22.Size = New System.Drawing.Size(190, 41)
        Me.Panel22.TabIndex = 74
        '
        'Panel23
        '
        Me.Panel23.BackColor = System.Drawing.Color.Linen
        Me.Panel23.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel23.Controls.Add(Me.CouleurTR)
        Me.Panel23.Controls.Add(Me.CheckBoxTR)
        Me.Panel23.Location = New System.Drawing.Point(7, 106)
        Me.Panel23.Name = "Panel23"
        Me.Panel23.Size = New System.Drawing.Size(190, 41)
        Me.Panel23.TabIndex = 70
        '
        'CouleurTR
        '
        Me.CouleurTR.BackColor = System.Drawing.Color.Red
        Me.CouleurTR.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CouleurTR.Location = New System.Drawing.Point(161, 8)
        Me.CouleurTR.Name = "CouleurTR"
        Me.CouleurTR.Size = New System.Drawing.Size(20, 20)
        Me.CouleurTR.TabIndex = 16
        Me.CouleurTR.UseVisualStyleBackColor = False
        '
        'CheckBoxTR
        '
        Me.CheckBoxTR.AutoSize = True
        Me.CheckBoxTR.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxTR.Location = New System.Drawing.Point(6, 9)
        Me.CheckBoxTR.Name = "CheckBoxTR"
        Me.CheckBoxTR.Size = New System.Drawing.Size(36, 22)
        Me.CheckBoxTR.TabIndex = 14
        Me.CheckBoxTR.Text = "tr"
        Me.CheckBoxTR.UseVisualStyleBackColor = True
        '
        'Panel16
        '
        Me.Panel16.BackColor = System.Drawing.Color.Azure
        Me.Panel16.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel16.Controls.Add(Me.CouleurMuette)
        Me.Panel16.Controls.Add(Me.CheckBoxMuette)
        Me.Panel16.Location = New System.Drawing.Point(7, 247)
        Me.Panel16.Name = "Panel16"
        Me.Panel16.Size = New System.Drawing.Size(190, 41)
        Me.Panel16.TabIndex = 65
        '
        'CouleurMuette
        '
        Me.CouleurMuette.BackColor = System.Drawing.Color.Silver
        Me.CouleurMuette.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CouleurMuette.Location = New System.Drawing.Point(162, 9)
        Me.CouleurMuette.Name = "CouleurMuette"
        Me.CouleurMuette.Size = New System.Drawing.Size(20, 20)
        Me.CouleurMuette.TabIndex = 13
        Me.CouleurMuette.UseVisualStyleBackColor = False
        '
        'CheckBoxMuette
        '
        Me.CheckBoxMuette.AutoSize = True
        Me.CheckBoxMuette.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxMuette.Location = New System.Drawing.Point(7, 11)
        Me.CheckBoxMuette.Name = "CheckBoxMuette"
        Me.CheckBoxMuette.Size = New System.Drawing.Size(128, 22)
        Me.CheckBoxMuette.TabIndex = 13
        Me.CheckBoxMuette.Text = "lettres muettes"
        Me.CheckBoxMuette.UseVisualStyleBackColor = True
        '
        'Panel12
        '
        Me.Panel12.BackColor = System.Drawing.Color.Linen
        Me.Panel12.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel12.Controls.Add(Me.CouleurPR)
        Me.Panel12.Controls.Add(Me.CheckBoxPR)
        Me.Panel12.Location = New System.Drawing.Point(400, 59)
        Me.Panel12.Name = "Panel12"
        Me.Panel12.Size = New System.Drawing.Size(190, 41)
        Me.Panel12.TabIndex = 63
        '
        'CouleurPR
        '
        Me.CouleurPR.BackColor = System.Drawing.Color.Red
        Me.CouleurPR.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CouleurPR.Location = New System.Drawing.Point(163, 6)
        Me.CouleurPR.Name = "CouleurPR"
        Me.CouleurPR.Size = New System.Drawing.Size(20, 20)
        Me.CouleurPR.TabIndex = 52
        Me.CouleurPR.UseVisualStyleBackColor = False
        '
        'CheckBoxPR
        '
        Me.CheckBoxPR.AutoSize = True
        Me.CheckBoxPR.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxPR.Location = New System.Drawing.Point(6, 5)
        Me.CheckBoxPR.Name = "CheckBoxPR"
        Me.CheckBoxPR.Size = New System.Drawing.Size(41, 22)
        Me.CheckBoxPR.TabIndex = 9
        Me.CheckBoxPR.Text = "pr"
        Me.CheckBoxPR.UseVisualStyleBackColor = True
        '
        'Panel13
        '
        Me.Panel13.BackColor = System.Drawing.Color.Linen
        Me.Panel13.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel13.Controls.Add(Me.CouleurFR)
        Me.Panel13.Controls.Add(Me.CheckBoxFR)
        Me.Panel13.Location = New System.Drawing.Point(7, 59)
        Me.Panel13.Name = "Panel13"
        Me.Panel13.Size = New System.Drawing.Size(190, 41)
        Me.Panel13.TabIndex = 62
        '
        'CouleurFR
        '
        Me.CouleurFR.BackColor = System.Drawing.Color.Red
        Me.CouleurFR.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CouleurFR.Location = New System.Drawing.Point(161, 6)
        Me.CouleurFR.Name = "CouleurFR"
        Me.CouleurFR.Size = New System.Drawing.Size(20, 20)
        Me.CouleurFR.TabIndex = 15
        Me.CouleurFR.UseVisualStyleBackColor = False
        '
        'CheckBoxFR
        '
        Me.CheckBoxFR.AutoSize = True
        Me.CheckBoxFR.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxFR.Location = New System.Drawing.Point(6, 5)
        Me.CheckBoxFR.Name = "CheckBoxFR"
        Me.CheckBoxFR.Size = New System.Drawing.Size(36, 22)
        Me.CheckBoxFR.TabIndex = 11
        Me.CheckBoxFR.Text = "fr"
        Me.CheckBoxFR.UseVisualStyleBackColor = True
        '
        'Panel10
        '
        Me.Panel10.BackColor = System.Drawing.Color.Linen
        Me.Panel10.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel10.Controls.Add(Me.CouleurCR)
        Me.Panel10.Controls.Add(Me.CheckBoxCR)
        Me.Panel10.Location = New System.Drawing.Point(203, 12)
        Me.Panel10.Name = "Panel10"
        Me.Panel10.Size = New System.Drawing.Size(190, 41)
        Me.Panel10.TabIndex = 56
        '
        'CouleurCR
        '
        Me.CouleurCR.BackColor = System.Drawing.Color.Red
        Me.CouleurCR.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CouleurCR.Location = New System.Drawing.Point(162, 10)
        Me.CouleurCR.Name = "CouleurCR"
        Me.CouleurCR.Size = New System.Drawing.Size(20, 20)
        Me.CouleurCR.TabIndex = 50
        Me.CouleurCR.UseVisualStyleBackColor = False
        '
        'CheckBoxCR
        '
        Me.CheckBoxCR.AutoSize = True
        Me.CheckBoxCR.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxCR.Location = New System.Drawing.Point(8, 8)
        Me.CheckBoxCR.Name = "CheckBoxCR"
        Me.CheckBoxCR.Size = New System.Drawing.Size(40, 22)
        Me.CheckBoxCR.TabIndex = 9
        Me.CheckBoxCR.Text = "cr"
        Me.CheckBoxCR.UseVisualStyleBackColor = True
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.Linen
        Me.Panel4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel4.Controls.Add(Me.CouleurDR)
        Me.Panel4.Controls.Add(Me.CheckBoxDR)
        Me.Panel4.Location = New System.Drawing.Point(399, 12)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(190, 41)
        Me.Panel4.TabIndex = 54
        '
        'CouleurDR
        '
        Me.CouleurDR.BackColor = System.Drawing.Color.Red
        Me.CouleurDR.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CouleurDR.Location = New System.Drawing.Point(163, 9)
        Me.CouleurDR.Name = "CouleurDR"
        Me.CouleurDR.Size = New System.Drawing.Size(20, 20)
        Me.CouleurDR.TabIndex = 51
        Me.CouleurDR.UseVisualStyleBackColor = False
        '
        'CheckBoxDR
        '
        Me.CheckBoxDR.AutoSize = True
        Me.CheckBoxDR.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxDR.Location = New System.Drawing.Point(6, 8)
        Me.CheckBoxDR.Name = "CheckBoxDR"
        Me.CheckBoxDR.Size = New System.Drawing.Size(41, 22)
        Me.CheckBoxDR.TabIndex = 5
        Me.CheckBoxDR.Text = "dr"
        Me.CheckBoxDR.UseVisualStyleBackColor = True
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.Linen
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel3.Controls.Add(Me.CouleurGR)
        Me.Panel3.Controls.Add(Me.CheckBoxGR)
        Me.Panel3.Location = New System.Drawing.Point(203, 59)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(190, 41)
        Me.Panel3.TabIndex = 55
        '
        'CouleurGR
        '
        Me.CouleurGR.BackColor = System.Drawing.Color.Red
        Me.CouleurGR.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CouleurGR.Location = New System.Drawing.Point(162, 6)
        Me.CouleurGR.Name = "CouleurGR"
        Me.CouleurGR.Size = New System.Drawing.Size(20, 20)
        Me.CouleurGR.TabIndex = 52
        Me.CouleurGR.UseVisualStyleBackColor = False
        '
        'CheckBoxGR
        '
        Me.CheckBoxGR.AutoSize = True
        Me.CheckBoxGR.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxGR.Location = New System.Drawing.Point(8, 5)
        Me.CheckBoxGR.Name = "CheckBoxGR"
        Me.CheckBoxGR.Size = New System.Drawing.Size(41, 22)
        Me.CheckBoxGR.TabIndex = 15
        Me.CheckBoxGR.Text = "gr"
        Me.CheckBoxGR.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.Linen
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel2.Controls.Add(Me.CouleurBR)
        Me.Panel2.Controls.Add(Me.CheckBoxBR)
        Me.Panel2.Location = New System.Drawing.Point(7, 12)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(190, 41)
        Me.Panel2.TabIndex = 53
        '
        'CouleurBR
        '
        Me.CouleurBR.BackColor = System.Drawing.Color.Red
        Me.CouleurBR.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CouleurBR.Location = New System.Drawing.Point(161, 9)
        Me.CouleurBR.Name = "CouleurBR"
        Me.CouleurBR.Size = New System.Drawing.Size(20, 20)
        Me.CouleurBR.TabIndex = 14
        Me.CouleurBR.UseVisualStyleBackColor = False
        '
        'CheckBoxBR
        '
        Me.CheckBoxBR.AutoSize = True
        Me.CheckBoxBR.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxBR.Location = New System.Drawing.Point(6, 8)
        Me.CheckBoxBR.Name = "CheckBoxBR"
        Me.CheckBoxBR.Size = New System.Drawing.Size(41, 22)
        Me.CheckBoxBR.TabIndex = 13
        Me.CheckBoxBR.Text = "br"
        Me.CheckBoxBR.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.Cancel_Button, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.OK_Button, 0, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(514, 418)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(146, 29)
        Me.TableLayoutPanel1.TabIndex = 51
        '
        'Cancel_Button
        '
        Me.Cancel_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Location = New System.Drawing.Point(76, 3)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(67, 23)
        Me.Cancel_Button.TabIndex = 1
        Me.Cancel_Button.Text = "Annuler"
        '
        'OK_Button
        '
        Me.OK_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.OK_Button.Location = New System.Drawing.Point(3, 3)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(67, 23)
        Me.OK_Button.TabIndex = 0
        Me.OK_Button.Text = "OK"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.EnregistrerSelection)
        Me.GroupBox2.Controls.Add(Me.ChargerSelection)
        Me.GroupBox2.Controls.Add(Me.GroupBox1)
        Me.GroupBox2.Controls.Add(Me.BtnRAZ)
        Me.GroupBox2.Controls.Add(Me.BtnDeselectionner)
        Me.GroupBox2.Controls.Add(Me.EnregistrerConfig)
        Me.GroupBox2.Controls.Add(Me.ChargerCouleur)
        Me.GroupBox2.Location = New System.Drawing.Point(7, 294)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(653, 121)
        Me.GroupBox2.TabIndex = 93
        Me.GroupBox2.TabStop = False
        '
        'ChargerSelection
        '
        Me.ChargerSelection.Location = New System.Drawing.Point(115, 12)
        Me.ChargerSelection.Name = "ChargerSelection"
        Me.ChargerSelection.Size = New System.Drawing.Size(109, 47)
        Me.ChargerSelection.TabIndex = 93
        Me.ChargerSelection.Text = "Charger la sélection précédente"
        Me.ChargerSelection.UseVisualStyleBackColor = True
        '
        'EnregistrerSelection
        '
        Me.EnregistrerSelection.Location = New System.Drawing.Point(115, 65)
        Me.EnregistrerSelection.Name = "EnregistrerSelection"
        Me.EnregistrerSelection.Size = New System.Drawing.Size(109, 47)
        Me.EnregistrerSelection.TabIndex = 94
        Me.EnregistrerSelection.Text = "Enregistrer la sélection"
        Me.EnregistrerSelection.UseVisualStyleBackColor = True
        '
        'Phoneme2
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(669, 459)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.Panel35)
        Me.Controls.Add(Me.Panel34)
        Me.Controls.Add(Me.Panel15)
        Me.Controls.Add(Me.Panel17)
        Me.Controls.Add(Me.Panel18)
        Me.Controls.Add(Me.Panel19)
        Me.Controls.Add(Me.Panel20)
        Me.Controls.Add(Me.Panel22)
        Me.Controls.Add(Me.Panel23)
        Me.Controls.Add(Me.Panel16)
        Me.Controls.Add(Me.Panel12)
        Me.Controls.Add(Me.Panel13)
        Me.Controls.Add(Me.Panel10)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Phoneme2"
        Me.Text = "Autres sons"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.Panel35.ResumeLayout(False)
        Me.Panel35.PerformLayout()
        Me.Panel34.ResumeLayout(False)
        Me.Panel34.PerformLayout()
        Me.Panel15.ResumeLayout(False)
        Me.Panel15.PerformLayout()
        Me.Panel17.ResumeLayout(False)
        Me.Panel17.PerformLayout()
        Me.Panel18.ResumeLayout(False)
        Me.Panel18.PerformLayout()
        Me.Panel19.ResumeLayout(False)
        Me.Panel19.PerformLayout()
        Me.Panel20.ResumeLayout(False)
        Me.Panel20.PerformLayout()
        Me.Panel23.ResumeLayout(False)
        Me.Panel23.PerformLayout()
        Me.Panel16.ResumeLayout(False)
        Me.Panel16.PerformLayout()
        Me.Panel12.ResumeLayout(False)
        Me.Panel12.PerformLayout()
        Me.Panel13.ResumeLayout(False)
        Me.Panel13.PerformLayout()
        Me.Panel10.ResumeLayout(False)
        Me.Panel10.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents BtnRAZ As System.Windows.Forms.Button
    Friend WithEvents EnregistrerConfig As System.Windows.Forms.Button
    Friend WithEvents ChargerCouleur As System.Windows.Forms.Button
    Friend WithEvents BtnDeselectionner As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents souligne As System.Windows.Forms.CheckBox
    Friend WithEvents gras As System.Windows.Forms.CheckBox
    Friend WithEvents col As System.Windows.Forms.CheckBox
    Friend WithEvents Panel35 As System.Windows.Forms.Panel
    Friend WithEvents CouleurPL As System.Windows.Forms.Button
    Friend WithEvents CheckBoxPL As System.Windows.Forms.CheckBox
    Friend WithEvents Panel34 As System.Windows.Forms.Panel
    Friend WithEvents CouleurGL As System.Windows.Forms.Button
    Friend WithEvents CheckBoxGL As System.Windows.Forms.CheckBox
    Friend WithEvents Panel15 As System.Windows.Forms.Panel
    Friend WithEvents CouleurFL As System.Windows.Forms.Button
    Friend WithEvents CheckBoxFL As System.Windows.Forms.CheckBox
    Friend WithEvents Panel17 As System.Windows.Forms.Panel
    Friend WithEvents CouleurBL As System.Windows.Forms.Button
    Friend WithEvents CheckBoxBL As System.Windows.Forms.CheckBox
    Friend WithEvents Panel18 As System.Windows.Forms.Panel
    Friend WithEvents CouleurVR As System.Windows.Forms.Button
    Friend WithEvents CheckBoxVR As System.Windows.Forms.CheckBox
    Friend WithEvents Panel19 As System.Windows.Forms.Panel
    Friend WithEvents CouleurTL As System.Windows.Forms.Button
    Friend WithEvents CheckBoxTL As System.Windows.Forms.CheckBox
    Friend WithEvents Panel20 As System.Windows.Forms.Panel
    Friend WithEvents CouleurCL As System.Windows.Forms.Button
    Friend WithEvents CheckBoxCL As System.Windows.Forms.CheckBox
    Friend WithEvents Panel22 As System.Windows.Forms.Panel
    Friend WithEvents Panel23 As System.Windows.Forms.Panel
    Friend WithEvents CouleurTR As System.Windows.Forms.Button
    Friend WithEvents CheckBoxTR As System.Windows.Forms.CheckBox
    Friend WithEvents Panel16 As System.Windows.Forms.Panel
    Friend WithEvents CouleurMuette As System.Windows.Forms.Button
    Friend WithEvents CheckBoxMuette As System.Windows.Forms.CheckBox
    Friend WithEvents Panel12 As System.Windows.Forms.Panel
    Friend WithEvents CouleurPR As System.Windows.Forms.Button
    Friend WithEvents CheckBoxPR As System.Windows.Forms.CheckBox
    Friend WithEvents Panel13 As System.Windows.Forms.Panel
    Friend WithEvents CouleurFR As System.Windows.Forms.Button
    Friend WithEvents CheckBoxFR As System.Windows.Forms.CheckBox
    Friend WithEvents Panel10 As System.Windows.Forms.Panel
    Friend WithEvents CouleurCR As System.Windows.Forms.Button
    Friend WithEvents CheckBoxCR As System.Windows.Forms.CheckBox
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents CouleurDR As System.Windows.Forms.Button
    Friend WithEvents CheckBoxDR As System.Windows.Forms.CheckBox
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents CouleurGR As System.Windows.Forms.Button
    Friend WithEvents CheckBoxGR As System.Windows.Forms.CheckBox
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents CouleurBR As System.Windows.Forms.Button
    Friend WithEvents CheckBoxBR As System.Windows.Forms.CheckBox
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents ChargerSelection As System.Windows.Forms.Button
    Friend WithEvents EnregistrerSelection As System.Windows.Forms.Button
End Class
