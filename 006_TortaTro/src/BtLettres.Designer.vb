<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BtLettres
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
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.CouleurConsonnes = New System.Windows.Forms.Button()
        Me.CouleurVoyelles = New System.Windows.Forms.Button()
        Me.voyelles = New System.Windows.Forms.CheckBox()
        Me.Consonnes = New System.Windows.Forms.CheckBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.CouleurLettres = New System.Windows.Forms.Button()
        Me.LettreA = New System.Windows.Forms.CheckBox()
        Me.LettreB = New System.Windows.Forms.CheckBox()
        Me.LettreC = New System.Windows.Forms.CheckBox()
        Me.LettreET = New System.Windows.Forms.CheckBox()
        Me.LettreD = New System.Windows.Forms.CheckBox()
        Me.LettreZ = New System.Windows.Forms.CheckBox()
        Me.LettreE = New System.Windows.Forms.CheckBox()
        Me.LettreY = New System.Windows.Forms.CheckBox()
        Me.LettreF = New System.Windows.Forms.CheckBox()
        Me.LettreX = New System.Windows.Forms.CheckBox()
        Me.LettreG = New System.Windows.Forms.CheckBox()
        Me.LettreW = New System.Windows.Forms.CheckBox()
        Me.LettreH = New System.Windows.Forms.CheckBox()
        Me.LettreV = New System.Windows.Forms.CheckBox()
        Me.LettreI = New System.Windows.Forms.CheckBox()
        Me.LettreU = New System.Windows.Forms.CheckBox()
        Me.LettreJ = New System.Windows.Forms.CheckBox()
        Me.LettreT = New System.Windows.Forms.CheckBox()
        Me.LettreK = New System.Windows.Forms.CheckBox()
        Me.LettreS = New System.Windows.Forms.CheckBox()
        Me.LettreL = New System.Windows.Forms.CheckBox()
        Me.LettreR = New System.Windows.Forms.CheckBox()
        Me.LettreM = New System.Windows.Forms.CheckBox()
        Me.LettreQ = New System.Windows.Forms.CheckBox()
        Me.LettreN = New System.Windows.Forms.CheckBox()
        Me.LettreP = New System.Windows.Forms.CheckBox()
        Me.LettreO = New System.Windows.Forms.CheckBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.souligne = New System.Windows.Forms.CheckBox()
        Me.gras = New System.Windows.Forms.CheckBox()
        Me.col = New System.Windows.Forms.CheckBox()
        Me.BtnRAZ = New System.Windows.Forms.Button()
        Me.BtnDeselectionner = New System.Windows.Forms.Button()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.OK_Button, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Cancel_Button, 1, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(342, 389)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(146, 29)
        Me.TableLayoutPanel1.TabIndex = 0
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
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.CouleurConsonnes)
        Me.GroupBox2.Controls.Add(Me.CouleurVoyelles)
        Me.GroupBox2.Controls.Add(Me.voyelles)
        Me.GroupBox2.Controls.Add(Me.Consonnes)
        Me.GroupBox2.Location = New System.Drawing.Point(12, 210)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(476, 98)
        Me.GroupBox2.TabIndex = 32
        Me.GroupBox2.TabStop = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(253, 67)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(118, 13)
        Me.Label3.TabIndex = 32
        Me.Label3.Text = "Couleur des consonnes"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(5, 70)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(104, 13)
        Me.Label2.TabIndex = 30
        Me.Label2.Text = "Couleur des voyelles"
        '
        'CouleurConsonnes
        '
        Me.CouleurConsonnes.BackColor = System.Drawing.Color.Red
        Me.CouleurConsonnes.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CouleurConsonnes.Location = New System.Drawing.Point(377, 64)
        Me.CouleurConsonnes.Name = "CouleurConsonnes"
        Me.CouleurConsonnes.Size = New System.Drawing.Size(37, 25)
        Me.CouleurConsonnes.TabIndex = 31
        Me.CouleurConsonnes.UseVisualStyleBackColor = False
        '
        'CouleurVoyelles
        '
        Me.CouleurVoyelles.BackColor = System.Drawing.Color.DodgerBlue
        Me.CouleurVoyelles.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CouleurVoyelles.Location = New System.Drawing.Point(115, 64)
        Me.CouleurVoyelles.Name = "CouleurVoyelles"
        Me.CouleurVoyelles.Size = New System.Drawing.Size(37, 25)
        Me.CouleurVoyelles.TabIndex = 29
        Me.CouleurVoyelles.UseVisualStyleBackColor = False
        '
        'voyelles
        '
        Me.voyelles.AutoSize = True
        Me.voyelles.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.voyelles.Location = New System.Drawing.Point(8, 19)
        Me.voyelles.Name = "voyelles"
        Me.voyelles.Size = New System.Drawing.Size(101, 26)
        Me.voyelles.TabIndex = 27
        Me.voyelles.Text = "Voyelles"
        Me.voyelles.UseVisualStyleBackColor = True
        '
        'Consonnes
        '
        Me.Consonnes.AutoSize = True
        Me.Consonnes.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Consonnes.Location = New System.Drawing.Point(253, 19)
        Me.Consonnes.Name = "Consonnes"
        Me.Consonnes.Size = New System.Drawing.Size(126, 26)
        Me.Consonnes.TabIndex = 28
        Me.Consonnes.Text = "Consonnes"
        Me.Consonnes.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.CouleurLettres)
        Me.GroupBox1.Controls.Add(Me.LettreA)
        Me.GroupBox1.Controls.Add(Me.LettreB)
        Me.GroupBox1.Controls.Add(Me.LettreC)
        Me.GroupBox1.Controls.Add(Me.LettreET)
        Me.GroupBox1.Controls.Add(Me.LettreD)
        Me.GroupBox1.Controls.Add(Me.LettreZ)
        Me.GroupBox1.Controls.Add(Me.LettreE)
        Me.GroupBox1.Controls.Add(Me.LettreY)
        Me.GroupBox1.Controls.Add(Me.LettreF)
        Me.GroupBox1.Controls.Add(Me.LettreX)
        Me.GroupBox1.Controls.Add(Me.LettreG)
        Me.GroupBox1.Controls.Add(Me.LettreW)
        Me.GroupBox1.Controls.Add(Me.LettreH)
        Me.GroupBox1.Controls.Add(Me.LettreV)
        Me.GroupBox1.Controls.Add(Me.LettreI)
        Me.GroupBox1.Controls.Add(Me.LettreU)
        Me.GroupBox1.Controls.Add(Me.LettreJ)
        Me.GroupBox1.Controls.Add(Me.LettreT)
        Me.GroupBox1.Controls.Add(Me.LettreK)
        Me.GroupBox1.Controls.Add(Me.LettreS)
        Me.GroupBox1.Controls.Add(Me.LettreL)
        Me.GroupBox1.Controls.Add(Me.LettreR)
        Me.GroupBox1.Controls.Add(Me.LettreM)
        Me.GroupBox1.Controls.Add(Me.LettreQ)
        Me.GroupBox1.Controls.Add(Me.LettreN)
        Me.GroupBox1.Controls.Add(Me.LettreP)
        Me.GroupBox1.Controls.Add(Me.LettreO)
        Me.GroupBox1.Location = New System.Drawing.Point(11, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(477, 192)
        Me.GroupBox1.TabIndex = 31
        Me.GroupBox1.TabStop = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(9, 152)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(94, 13)
        Me.Label1.TabIndex = 27
        Me.Label1.Text = "Couleur des lettres"
        '
        'CouleurLettres
        '
        Me.CouleurLettres.BackColor = System.Drawing.Color.Red
        Me.CouleurLettres.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CouleurLettres.Location = New System.Drawing.Point(120, 152)
        Me.CouleurLettres.Name = "CouleurLettres"
        Me.CouleurLettres.Size = New System.Drawing.Size(37, 25)
        Me.CouleurLettres.TabIndex = 12
        Me.CouleurLettres.UseVisualStyleBackColor = False
        '
        'LettreA
        '
        Me.LettreA.AutoSize = True
        Me.LettreA.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LettreA.Location = New System.Drawing.Point(6, 19)
        Me.LettreA.Name = "LettreA"
        Me.LettreA.Size = New System.Drawing.Size(42, 26)
        Me.LettreA.TabIndex = 0
        Me.LettreA.Text = "A"
        Me.LettreA.UseVisualStyleBackColor = True
        '
        'LettreB
        '
        Me.LettreB.AutoSize = True
        Me.LettreB.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LettreB.Location = New System.Drawing.Point(51, 19)
        Me.LettreB.Name = "LettreB"
        Me.LettreB.Size = New System.Drawing.Size(42, 26)
        Me.LettreB.TabIndex = 1
        Me.LettreB.Text = "B"
        Me.LettreB.UseVisualStyleBackColor = True
        '
        'LettreC
        '
        Me.LettreC.AutoSize = True
        Me.LettreC.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LettreC.Location = New System.Drawing.Point(97, 19)
        Me.LettreC.Name = "LettreC"
        Me.LettreC.Size = New System.Drawing.Size(43, 26)
        Me.LettreC.TabIndex = 2
        Me.LettreC.Text = "C"
        Me.LettreC.UseVisualStyleBackColor = True
        '
        'LettreET
        '
        Me.LettreET.AutoSize = True
        Me.LettreET.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LettreET.Location = New System.Drawing.Point(388, 107)
        Me.LettreET.Name = "LettreET"
        Me.LettreET.Size = New System.Drawing.Size(81, 26)
        Me.LettreET.TabIndex = 26
        Me.LettreET.Text = "ÉÈÊË"
        Me.LettreET.UseVisualStyleBackColor = True
        '
        'LettreD
        '
        Me.LettreD.AutoSize = True
        Me.LettreD.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LettreD.Location = New System.Drawing.Point(146, 19)
        Me.LettreD.Name = "LettreD"
        Me.LettreD.Size = New System.Drawing.Size(43, 26)
        Me.LettreD.TabIndex = 3
        Me.LettreD.Text = "D"
        Me.LettreD.UseVisualStyleBackColor = True
        '
        'LettreZ
        '
        Me.LettreZ.AutoSize = True
        Me.LettreZ.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LettreZ.Location = New System.Drawing.Point(340, 107)
        Me.LettreZ.Name = "LettreZ"
        Me.LettreZ.Size = New System.Drawing.Size(41, 26)
        Me.LettreZ.TabIndex = 25
        Me.LettreZ.Text = "Z"
        Me.LettreZ.UseVisualStyleBackColor = True
        '
        'LettreE
        '
        Me.LettreE.AutoSize = True
        Me.LettreE.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LettreE.Location = New System.Drawing.Point(195, 19)
        Me.LettreE.Name = "LettreE"
        Me.LettreE.Size = New System.Drawing.Size(42, 26)
        Me.LettreE.TabIndex = 4
        Me.LettreE.Text = "E"
        Me.LettreE.UseVisualStyleBackColor = True
        '
        'LettreY
        '
        Me.LettreY.AutoSize = True
        Me.LettreY.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LettreY.Location = New System.Drawing.Point(290, 107)
        Me.LettreY.Name = "LettreY"
        Me.LettreY.Size = New System.Drawing.Size(41, 26)
        Me.LettreY.TabIndex = 24
        Me.LettreY.Text = "Y"
        Me.LettreY.UseVisualStyleBackColor = True
        '
        'LettreF
        '
        Me.LettreF.AutoSize = True
        Me.LettreF.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LettreF.Location = New System.Drawing.Point(243, 19)
        Me.LettreF.Name = "LettreF"
        Me.LettreF.Size = New System.Drawing.Size(41, 26)
        Me.LettreF.TabIndex = 5
        Me.LettreF.Text = "F"
        Me.LettreF.UseVisualStyleBackColor = True
        '
        'LettreX
        '
        Me.LettreX.AutoSize = True
        Me.LettreX.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LettreX.Location = New System.Drawing.Point(242, 107)
        Me.LettreX.Name = "LettreX"
        Me.LettreX.Size = New System.Drawing.Size(42, 26)
        Me.LettreX.TabIndex = 23
        Me.LettreX.Text = "X"
        Me.LettreX.UseVisualStyleBackColor = True
        '
        'LettreG
        '
        Me.LettreG.AutoSize = True
        Me.LettreG.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LettreG.Location = New System.Drawing.Point(290, 19)
        Me.LettreG.Name = "LettreG"
        Me.LettreG.Size = New System.Drawing.Size(44, 26)
        Me.LettreG.TabIndex = 6
        Me.LettreG.Text = "G"
        Me.LettreG.UseVisualStyleBackColor = True
        '
        'LettreW
        '
        Me.LettreW.AutoSize = True
        Me.LettreW.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LettreW.Location = New System.Drawing.Point(195, 107)
        Me.LettreW.Name = "LettreW"
        Me.LettreW.Size = New System.Drawing.Size(48, 26)
        Me.LettreW.TabIndex = 22
        Me.LettreW.Text = "W"
        Me.LettreW.UseVisualStyleBackColor = True
        '
        'LettreH
        '
        Me.LettreH.AutoSize = True
        Me.LettreH.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LettreH.Location = New System.Drawing.Point(340, 19)
        Me.LettreH.Name = "LettreH"
        Me.LettreH.Size = New System.Drawing.Size(42, 26)
        Me.LettreH.TabIndex = 7
        Me.LettreH.Text = "H"
        Me.LettreH.UseVisualStyleBackColor = True
        '
        'LettreV
        '
        Me.LettreV.AutoSize = True
        Me.LettreV.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LettreV.Location = New System.Drawing.Point(146, 107)
        Me.LettreV.Name = "LettreV"
        Me.LettreV.Size = New System.Drawing.Size(42, 26)
        Me.LettreV.TabIndex = 21
        Me.LettreV.Text = "V"
        Me.LettreV.UseVisualStyleBackColor = True
        '
        'LettreI
        '
        Me.LettreI.AutoSize = True
        Me.LettreI.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LettreI.Location = New System.Drawing.Point(388, 19)
        Me.LettreI.Name = "LettreI"
        Me.LettreI.Size = New System.Drawing.Size(35, 26)
        Me.LettreI.TabIndex = 8
        Me.LettreI.Text = "I"
        Me.LettreI.UseVisualStyleBackColor = True
        '
        'LettreU
        '
        Me.LettreU.AutoSize = True
        Me.LettreU.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LettreU.Location = New System.Drawing.Point(97, 107)
        Me.LettreU.Name = "LettreU"
        Me.LettreU.Size = New System.Drawing.Size(42, 26)
        Me.LettreU.TabIndex = 20
        Me.LettreU.Text = "U"
        Me.LettreU.UseVisualStyleBackColor = True
        '
        'LettreJ
        '
        Me.LettreJ.AutoSize = True
        Me.LettreJ.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LettreJ.Location = New System.Drawing.Point(6, 64)
        Me.LettreJ.Name = "LettreJ"
        Me.LettreJ.Size = New System.Drawing.Size(39, 26)
        Me.LettreJ.TabIndex = 9
        Me.LettreJ.Text = "J"
        Me.LettreJ.UseVisualStyleBackColor = True
        '
        'LettreT
        '
        Me.LettreT.AutoSize = True
        Me.LettreT.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LettreT.Location = New System.Drawing.Point(51, 107)
        Me.LettreT.Name = "LettreT"
        Me.LettreT.Size = New System.Drawing.Size(41, 26)
        Me.LettreT.TabIndex = 19
        Me.LettreT.Text = "T"
        Me.LettreT.UseVisualStyleBackColor = True
        '
        'LettreK
        '
        Me.LettreK.AutoSize = True
        Me.LettreK.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LettreK.Location = New System.Drawing.Point(51, 64)
        Me.LettreK.Name = "LettreK"
        Me.LettreK.Size = New System.Drawing.Size(42, 26)
        Me.LettreK.TabIndex = 10
        Me.LettreK.Text = "K"
        Me.LettreK.UseVisualStyleBackColor = True
        '
        'LettreS
        '
        Me.LettreS.AutoSize = True
        Me.LettreS.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LettreS.Location = New System.Drawing.Point(6, 107)
        Me.LettreS.Name = "LettreS"
        Me.LettreS.Size = New System.Drawing.Size(42, 26)
        Me.LettreS.TabIndex = 18
        Me.LettreS.Text = "S"
        Me.LettreS.UseVisualStyleBackColor = True
        '
        'LettreL
        '
        Me.LettreL.AutoSize = True
        Me.LettreL.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LettreL.Location = New System.Drawing.Point(97, 64)
        Me.LettreL.Name = "LettreL"
        Me.LettreL.Size = New System.Drawing.Size(40, 26)
        Me.LettreL.TabIndex = 11
        Me.LettreL.Text = "L"
        Me.LettreL.UseVisualStyleBackColor = True
        '
        'LettreR
        '
        Me.LettreR.AutoSize = True
        Me.LettreR.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LettreR.Location = New System.Drawing.Point(388, 64)
        Me.LettreR.Name = "LettreR"
        Me.LettreR.Size = New System.Drawing.Size(43, 26)
        Me.LettreR.TabIndex = 17
        Me.LettreR.Text = "R"
        Me.LettreR.UseVisualStyleBackColor = True
        '
        'LettreM
        '
        Me.LettreM.AutoSize = True
        Me.LettreM.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LettreM.Location = New System.Drawing.Point(146, 64)
        Me.LettreM.Name = "LettreM"
        Me.LettreM.Size = New System.Drawing.Size(44, 26)
        Me.LettreM.TabIndex = 12
        Me.LettreM.Text = "M"
        Me.LettreM.UseVisualStyleBackColor = True
        '
        'LettreQ
        '
        Me.LettreQ.AutoSize = True
        Me.LettreQ.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LettreQ.Location = New System.Drawing.Point(340, 64)
        Me.LettreQ.Name = "LettreQ"
        Me.LettreQ.Size = New System.Drawing.Size(44, 26)
        Me.LettreQ.TabIndex = 16
        Me.LettreQ.Text = "Q"
        Me.LettreQ.UseVisualStyleBackColor = True
        '
        'LettreN
        '
        Me.LettreN.AutoSize = True
        Me.LettreN.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LettreN.Location = New System.Drawing.Point(195, 64)
        Me.LettreN.Name = "LettreN"
        Me.LettreN.Size = New System.Drawing.Size(42, 26)
        Me.LettreN.TabIndex = 13
        Me.LettreN.Text = "N"
        Me.LettreN.UseVisualStyleBackColor = True
        '
        'LettreP
        '
        Me.LettreP.AutoSize = True
        Me.LettreP.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LettreP.Location = New System.Drawing.Point(290, 64)
        Me.LettreP.Name = "LettreP"
        Me.LettreP.Size = New System.Drawing.Size(42, 26)
        Me.LettreP.TabIndex = 15
        Me.LettreP.Text = "P"
        Me.LettreP.UseVisualStyleBackColor = True
        '
        'LettreO
        '
        Me.LettreO.AutoSize = True
        Me.LettreO.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LettreO.Location = New System.Drawing.Point(243, 64)
        Me.LettreO.Name = "LettreO"
        Me.LettreO.Size = New System.Drawing.Size(44, 26)
        Me.LettreO.TabIndex = 14
        Me.LettreO.Text = "O"
        Me.LettreO.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.souligne)
        Me.GroupBox3.Controls.Add(Me.gras)
        Me.GroupBox3.Controls.Add(Me.col)
        Me.GroupBox3.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.Location = New System.Drawing.Point(12, 314)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(298, 63)
        Me.GroupBox3.TabIndex = 46
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Affichage des lettres"
        '
        'souligne
        '
        Me.souligne.AutoSize = True
        Me.souligne.Location = New System.Drawing.Point(206, 26)
        Me.souligne.Name = "souligne"
        Me.souligne.Size = New System.Drawing.Size(77, 20)
        Me.souligne.TabIndex = 2
        Me.souligne.Text = "Souligné"
        Me.souligne.UseVisualStyleBackColor = True
        '
        'gras
        '
        Me.gras.AutoSize = True
        Me.gras.Checked = True
        Me.gras.CheckState = System.Windows.Forms.CheckState.Checked
        Me.gras.Location = New System.Drawing.Point(115, 26)
        Me.gras.Name = "gras"
        Me.gras.Size = New System.Drawing.Size(55, 20)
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
        Me.col.Size = New System.Drawing.Size(71, 20)
        Me.col.TabIndex = 0
        Me.col.Text = "Couleur"
        Me.col.UseVisualStyleBackColor = True
        '
        'BtnRAZ
        '
        Me.BtnRAZ.Location = New System.Drawing.Point(355, 314)
        Me.BtnRAZ.Name = "BtnRAZ"
        Me.BtnRAZ.Size = New System.Drawing.Size(133, 27)
        Me.BtnRAZ.TabIndex = 94
        Me.BtnRAZ.Text = "Effacer la mise en forme"
        Me.BtnRAZ.UseVisualStyleBackColor = True
        '
        'BtnDeselectionner
        '
        Me.BtnDeselectionner.Location = New System.Drawing.Point(355, 350)
        Me.BtnDeselectionner.Name = "BtnDeselectionner"
        Me.BtnDeselectionner.Size = New System.Drawing.Size(133, 27)
        Me.BtnDeselectionner.TabIndex = 93
        Me.BtnDeselectionner.Text = "Déselectionner tout"
        Me.BtnDeselectionner.UseVisualStyleBackColor = True
        '
        'BtLettres
        '
        Me.AcceptButton = Me.OK_Button
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(500, 430)
        Me.Controls.Add(Me.BtnRAZ)
        Me.Controls.Add(Me.BtnDeselectionner)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "BtLettres"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Colorier des lettres"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents CouleurConsonnes As System.Windows.Forms.Button
    Friend WithEvents CouleurVoyelles As System.Windows.Forms.Button
    Friend WithEvents voyelles As System.Windows.Forms.CheckBox
    Friend WithEvents Consonnes As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents LettreA As System.Windows.Forms.CheckBox
    Friend WithEvents LettreB As System.Windows.Forms.CheckBox
    Friend WithEvents LettreC As System.Windows.Forms.CheckBox
    Friend WithEvents LettreET As System.Windows.Forms.CheckBox
    Friend WithEvents LettreD As System.Windows.Forms.CheckBox
    Friend WithEvents LettreZ As System.Windows.Forms.CheckBox
    Friend WithEvents LettreE As System.Windows.Forms.CheckBox
    Friend WithEvents LettreY As System.Windows.Forms.CheckBox
    Friend WithEvents LettreF As System.Windows.Forms.CheckBox
    Friend WithEvents LettreX As System.Windows.Forms.CheckBox
    Friend WithEvents LettreG As System.Windows.Forms.CheckBox
    Friend WithEvents LettreW As System.Windows.Forms.CheckBox
    Friend WithEvents LettreH As System.Windows.Forms.CheckBox
    Friend WithEvents LettreV As System.Windows.Forms.CheckBox
    Friend WithEvents LettreI As System.Windows.Forms.CheckBox
    Friend WithEvents LettreU As System.Windows.Forms.CheckBox
    Friend WithEvents LettreJ As System.Windows.Forms.CheckBox
    Friend WithEvents LettreT As System.Windows.Forms.CheckBox
    Friend WithEvents LettreK As System.Windows.Forms.CheckBox
    Friend WithEvents LettreS As System.Windows.Forms.CheckBox
    Friend WithEvents LettreL As System.Windows.Forms.CheckBox
    Friend WithEvents LettreR As System.Windows.Forms.CheckBox
    Friend WithEvents LettreM As System.Windows.Forms.CheckBox
    Friend WithEvents LettreQ As System.Windows.Forms.CheckBox
    Friend WithEvents LettreN As System.Windows.Forms.CheckBox
    Friend WithEvents LettreP As System.Windows.Forms.CheckBox
    Friend WithEvents LettreO As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents souligne As System.Windows.Forms.CheckBox
    Friend WithEvents CouleurLettres As System.Windows.Forms.Button
    Friend WithEvents gras As System.Windows.Forms.CheckBox
    Friend WithEvents col As System.Windows.Forms.CheckBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents BtnRAZ As System.Windows.Forms.Button
    Friend WithEvents BtnDeselectionner As System.Windows.Forms.Button

End Class
