Partial Class phoneme
    Inherits System.Windows.Forms.Form

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.  Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.CheckBoxAn = New System.Windows.Forms.CheckBox()
        Me.CheckBoxOn = New System.Windows.Forms.CheckBox()
        Me.CheckBoxIn = New System.Windows.Forms.CheckBox()
        Me.CheckBoxUn = New System.Windows.Forms.CheckBox()
        Me.CheckBoxOu = New System.Windows.Forms.CheckBox()
        Me.CheckBoxOi = New System.Windows.Forms.CheckBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.CouleurU = New System.Windows.Forms.Button()
        Me.CheckBoxU = New System.Windows.Forms.CheckBox()
        Me.CheckBoxO = New System.Windows.Forms.CheckBox()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.CouleurA = New System.Windows.Forms.Button()
        Me.CheckBoxA = New System.Windows.Forms.CheckBox()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.CouleurI = New System.Windows.Forms.Button()
        Me.CheckBoxI = New System.Windows.Forms.CheckBox()
        Me.CheckBoxEz = New System.Windows.Forms.CheckBox()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.CouleurET = New System.Windows.Forms.Button()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.CouleurOI = New System.Windows.Forms.Button()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.CouleurUN = New System.Windows.Forms.Button()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.CouleurAN = New System.Windows.Forms.Button()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.CouleurON = New System.Windows.Forms.Button()
        Me.Panel10 = New System.Windows.Forms.Panel()
        Me.CouleurE = New System.Windows.Forms.Button()
        Me.CheckBoxEu = New System.Windows.Forms.CheckBox()
        Me.Panel11 = New System.Windows.Forms.Panel()
        Me.CouleurAI = New System.Windows.Forms.Button()
        Me.CheckBoxAi = New System.Windows.Forms.CheckBox()
        Me.Panel12 = New System.Windows.Forms.Panel()
        Me.CouleurOU = New System.Windows.Forms.Button()
        Me.Panel13 = New System.Windows.Forms.Panel()
        Me.CouleurO = New System.Windows.Forms.Button()
        Me.Panel14 = New System.Windows.Forms.Panel()
        Me.CouleurIEN = New System.Windows.Forms.Button()
        Me.CheckBoxIen = New System.Windows.Forms.CheckBox()
        Me.Panel16 = New System.Windows.Forms.Panel()
        Me.CouleurMuette = New System.Windows.Forms.Button()
        Me.CheckBoxMuette = New System.Windows.Forms.CheckBox()
        Me.Panel15 = New System.Windows.Forms.Panel()
        Me.CouleurJ = New System.Windows.Forms.Button()
        Me.CheckBoxJ = New System.Windows.Forms.CheckBox()
        Me.Panel17 = New System.Windows.Forms.Panel()
        Me.CouleurF = New System.Windows.Forms.Button()
        Me.CheckBoxF = New System.Windows.Forms.CheckBox()
        Me.Panel18 = New System.Windows.Forms.Panel()
        Me.CouleurS = New System.Windows.Forms.Button()
        Me.CheckBoxS = New System.Windows.Forms.CheckBox()
        Me.Panel19 = New System.Windows.Forms.Panel()
        Me.CouleurGN = New System.Windows.Forms.Button()
        Me.CheckBoxGn = New System.Windows.Forms.CheckBox()
        Me.Panel20 = New System.Windows.Forms.Panel()
        Me.CouleurG = New System.Windows.Forms.Button()
        Me.CheckBoxG = New System.Windows.Forms.CheckBox()
        Me.Panel21 = New System.Windows.Forms.Panel()
        Me.CouleurD = New System.Windows.Forms.Button()
        Me.CheckBoxD = New System.Windows.Forms.CheckBox()
        Me.Panel22 = New System.Windows.Forms.Panel()
        Me.CouleurK = New System.Windows.Forms.Button()
        Me.CheckBoxK = New System.Windows.Forms.CheckBox()
        Me.Panel23 = New System.Windows.Forms.Panel()
        Me.CouleurB = New System.Windows.Forms.Button()
        Me.CheckBoxB = New System.Windows.Forms.CheckBox()
        Me.Panel24 = New System.Windows.Forms.Panel()
        Me.CouleurZ = New System.Windows.Forms.Button()
        Me.CheckBoxZ = New System.Windows.Forms.CheckBox()
        Me.Panel27 = New System.Windows.Forms.Panel()
        Me.CouleurL = New System.Windows.Forms.Button()
        Me.CheckBoxL = New System.Windows.Forms.CheckBox()
        Me.Panel34 = New System.Windows.Forms.Panel()
        Me.CouleurM = New System.Windows.Forms.Button()
        Me.CheckBoxM = New System.Windows.Forms.CheckBox()
        Me.Panel35 = New System.Windows.Forms.Panel()
        Me.CouleurN = New System.Windows.Forms.Button()
        Me.CheckBoxN = New System.Windows.Forms.CheckBox()
        Me.Panel36 = New System.Windows.Forms.Panel()
        Me.CouleurP = New System.Windows.Forms.Button()
        Me.CheckBoxP = New System.Windows.Forms.CheckBox()
        Me.Panel37 = New System.Windows.Forms.Panel()
        Me.CouleurR = New System.Windows.Forms.Button()
        Me.CheckBoxR = New System.Windows.Forms.CheckBox()
        Me.Panel38 = New System.Windows.Forms.Panel()
        Me.CouleurT = New System.Windows.Forms.Button()
        Me.CheckBoxT = New System.Windows.Forms.CheckBox()
        Me.Panel39 = New System.Windows.Forms.Panel()
        Me.CouleurV = New System.Windows.Forms.Button()
        Me.CheckBoxV = New System.Windows.Forms.CheckBox()
        Me.Panel40 = New System.Windows.Forms.Panel()
        Me.CouleurCH = New System.Windows.Forms.Button()
        Me.CheckBoxCh = New System.Windows.Forms.CheckBox()
        Me.Panel41 = New System.Windows.Forms.Panel()
        Me.CouleurING = New System.Windows.Forms.Button()
        Me.CheckBoxIng = New System.Windows.Forms.CheckBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.souligne = New System.Windows.Forms.CheckBox()
        Me.gras = New System.Windows.Forms.CheckBox()
        Me.col = New System.Windows.Forms.CheckBox()
        Me.Panel25 = New System.Windows.Forms.Panel()
        Me.CouleurOIN = New System.Windows.Forms.Button()
        Me.CheckBoxOin = New System.Windows.Forms.CheckBox()
        Me.Panel26 = New System.Windows.Forms.Panel()
        Me.CouleurION = New System.Windows.Forms.Button()
        Me.CheckBoxIon = New System.Windows.Forms.CheckBox()
        Me.Panel28 = New System.Windows.Forms.Panel()
        Me.CouleurAIL = New System.Windows.Forms.Button()
        Me.CheckBoxIl = New System.Windows.Forms.CheckBox()
        Me.Panel29 = New System.Windows.Forms.Panel()
        Me.CouleurIN = New System.Windows.Forms.Button()
        Me.BtnDeselectionner = New System.Windows.Forms.Button()
        Me.ChargerCouleur = New System.Windows.Forms.Button()
        Me.EnregistrerConfig = New System.Windows.Forms.Button()
        Me.BtnRAZ = New System.Windows.Forms.Button()
        Me.ChargerSelection = New System.Windows.Forms.Button()
        Me.EnregistrerSelection = New System.Windows.Forms.Button()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.Panel7.SuspendLayout()
        Me.Panel8.SuspendLayout()
        Me.Panel10.SuspendLayout()
        Me.Panel11.SuspendLayout()
        Me.Panel12.SuspendLayout()
        Me.Panel13.SuspendLayout()
        Me.Panel14.SuspendLayout()
        Me.Panel16.SuspendLayout()
        Me.Panel15.SuspendLayout()
        Me.Panel17.SuspendLayout()
        Me.Panel18.SuspendLayout()
        Me.Panel19.SuspendLayout()
        Me.Panel20.SuspendLayout()
        Me.Panel21.SuspendLayout()
        Me.Panel22.SuspendLayout()
        Me.Panel23.SuspendLayout()
        Me.Panel24.SuspendLayout()
        Me.Panel27.SuspendLayout()
        Me.Panel34.SuspendLayout()
        Me.Panel35.SuspendLayout()
        Me.Panel36.SuspendLayout()
        Me.Panel37.SuspendLayout()
        Me.Panel38.SuspendLayout()
        Me.Panel39.SuspendLayout()
        Me.Panel40.SuspendLayout()
        Me.Panel41.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.Panel25.SuspendLayout()
        Me.Panel26.SuspendLayout()
        Me.Panel28.SuspendLayout()
        Me.Panel29.SuspendLayout()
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
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(636, 478)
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
        'CheckBoxAn
        '
        Me.CheckBoxAn.AutoSize = True
        Me.CheckBoxAn.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxAn.Location = New System.Drawing.Point(6, 7)
        Me.CheckBoxAn.Name = "CheckBoxAn"
        Me.CheckBoxAn.Size = New System.Drawing.Size(124, 22)
        Me.CheckBoxAn.TabIndex = 1
        Me.CheckBoxAn.Text = "[ã] an/m, en/m"
        Me.CheckBoxAn.UseVisualStyleBackColor = True
        '
        'CheckBoxOn
        '
        Me.CheckBoxOn.AutoSize = True
        Me.CheckBoxOn.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxOn.Location = New System.Drawing.Point(6, 8)
        Me.CheckBoxOn.Name = "CheckBoxOn"
        Me.CheckBoxOn.Size = New System.Drawing.Size(81, 22)
        Me.CheckBoxOn.TabIndex = 3
        Me.CheckBoxOn.Text = "[ɔ̃] on/m"
        Me.CheckBoxOn.UseVisualStyleBackColor = True
        '
        'CheckBoxIn
        '
        Me.CheckBoxIn.AutoSize = True
        Me.CheckBoxIn.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxIn.Location = New System.Drawing.Point(7, 6)
        Me.CheckBoxIn.Name = "CheckBoxIn"
        Me.CheckBoxIn.Size = New System.Drawing.Size(123, 40)
        Me.CheckBoxIn.TabIndex = 5
        Me.CheckBoxIn.Text = "[ɛ̃] in/m, yn/m, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "ein, ain/m"
        Me.CheckBoxIn.UseVisualStyleBackColor = True
        '
        'CheckBoxUn
        '
        Me.CheckBoxUn.AutoSize = True
        Me.CheckBoxUn.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxUn.Location = New System.Drawing.Point(6, 8)
        Me.CheckBoxUn.Name = "CheckBoxUn"
        Me.CheckBoxUn.Size = New System.Drawing.Size(99, 22)
        Me.CheckBoxUn.TabIndex = 7
        Me.CheckBoxUn.Text = "[œ̃] un, um"
        Me.CheckBoxUn.UseVisualStyleBackColor = True
        '
        'CheckBoxOu
        '
        Me.CheckBoxOu.AutoSize = True
        Me.CheckBoxOu.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxOu.Location = New System.Drawing.Point(6, 5)
        Me.CheckBoxOu.Name = "CheckBoxOu"
        Me.CheckBoxOu.Size = New System.Drawing.Size(117, 22)
        Me.CheckBoxOu.TabIndex = 9
        Me.CheckBoxOu.Text = "[u] ou, ow, oo"
        Me.CheckBoxOu.UseVisualStyleBackColor = True
        '
        'CheckBoxOi
        '
        Me.CheckBoxOi.AutoSize = True
        Me.CheckBoxOi.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxOi.Location = New System.Drawing.Point(6, 7)
        Me.CheckBoxOi.Name = "CheckBoxOi"
        Me.CheckBoxOi.Size = New System.Drawing.Size(72, 22)
        Me.CheckBoxOi.TabIndex = 11
        Me.CheckBoxOi.Text = "[wa] oi"
        Me.CheckBoxOi.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Linen
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Controls.Add(Me.CouleurU)
        Me.Panel1.Controls.Add(Me.CheckBoxU)
        Me.Panel1.Location = New System.Drawing.Point(599, 59)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(190, 41)
        Me.Panel1.TabIndex = 15
        '
        'CouleurU
        '
        Me.CouleurU.BackColor = System.Drawing.Color.Red
        Me.CouleurU.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CouleurU.Location = New System.Drawing.Point(161, 7)
        Me.CouleurU.Name = "CouleurU"
        Me.CouleurU.Size = New System.Drawing.Size(20, 20)
        Me.CouleurU.TabIndex = 52
        Me.CouleurU.UseVisualStyleBackColor = False
        '
        'CheckBoxU
        '
        Me.CheckBoxU.AutoSize = True
        Me.CheckBoxU.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxU.Location = New System.Drawing.Point(7, 5)
        Me.CheckBoxU.Name = "CheckBoxU"
        Me.CheckBoxU.Size = New System.Drawing.Size(54, 22)
        Me.CheckBoxU.TabIndex = 17
        Me.CheckBoxU.Text = "[y] u"
        Me.CheckBoxU.UseVisualStyleBackColor = True
        '
        'CheckBoxO
        '
        Me.CheckBoxO.AutoSize = True
        Me.CheckBoxO.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxO.Location = New System.Drawing.Point(6, 5)
        Me.CheckBoxO.Name = "CheckBoxO"
        Me.CheckBoxO.Size = New System.Drawing.Size(136, 22)
        Me.CheckBoxO.TabIndex = 11
        Me.CheckBoxO.Text = "[o] [ɔ] o, au, eau"
        Me.CheckBoxO.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.Linen
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel2.Controls.Add(Me.CouleurA)
        Me.Panel2.Controls.Add(Me.CheckBoxA)
        Me.Panel2.Location = New System.Drawing.Point(9, 12)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(190, 41)
        Me.Panel2.TabIndex = 16
        '
        'CouleurA
        '
        Me.CouleurA.BackColor = System.Drawing.Color.Red
        Me.CouleurA.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CouleurA.Location = New System.Drawing.Point(161, 9)
        Me.CouleurA.Name = "CouleurA"
        Me.CouleurA.Size = New System.Drawing.Size(20, 20)
        Me.CouleurA.TabIndex = 14
        Me.CouleurA.UseVisualStyleBackColor = False
        '
        'CheckBoxA
        '
        Me.CheckBoxA.AutoSize = True
        Me.CheckBoxA.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxA.Location = New System.Drawing.Point(6, 8)
        Me.CheckBoxA.Name = "CheckBoxA"
        Me.CheckBoxA.Size = New System.Drawing.Size(57, 22)
        Me.CheckBoxA.TabIndex = 13
        Me.CheckBoxA.Text = "[a] a"
        Me.CheckBoxA.UseVisualStyleBackColor = True
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.Linen
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel3.Controls.Add(Me.CouleurI)
        Me.Panel3.Controls.Add(Me.CheckBoxI)
        Me.Panel3.Location = New System.Drawing.Point(205, 59)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(190, 41)
        Me.Panel3.TabIndex = 17
        '
        'CouleurI
        '
        Me.CouleurI.BackColor = System.Drawing.Color.Red
        Me.CouleurI.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CouleurI.Location = New System.Drawing.Point(162, 6)
        Me.CouleurI.Name = "CouleurI"
        Me.CouleurI.Size = New System.Drawing.Size(20, 20)
        Me.CouleurI.TabIndex = 52
        Me.CouleurI.UseVisualStyleBackColor = False
        '
        'CheckBoxI
        '
        Me.CheckBoxI.AutoSize = True
        Me.CheckBoxI.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxI.Location = New System.Drawing.Point(8, 5)
        Me.CheckBoxI.Name = "CheckBoxI"
        Me.CheckBoxI.Size = New System.Drawing.Size(47, 22)
        Me.CheckBoxI.TabIndex = 15
        Me.CheckBoxI.Text = "[i] i"
        Me.CheckBoxI.UseVisualStyleBackColor = True
        '
        'CheckBoxEz
        '
        Me.CheckBoxEz.AutoSize = True
        Me.CheckBoxEz.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxEz.Location = New System.Drawing.Point(6, 8)
        Me.CheckBoxEz.Name = "CheckBoxEz"
        Me.CheckBoxEz.Size = New System.Drawing.Size(144, 22)
        Me.CheckBoxEz.TabIndex = 5
        Me.CheckBoxEz.Text = "[e] é, et, ez ,er, ai"
        Me.CheckBoxEz.UseVisualStyleBackColor = True
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.Linen
        Me.Panel4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel4.Controls.Add(Me.CouleurET)
        Me.Panel4.Controls.Add(Me.CheckBoxEz)
        Me.Panel4.Location = New System.Drawing.Point(401, 12)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(190, 41)
        Me.Panel4.TabIndex = 16
        '
        'CouleurET
        '
        Me.CouleurET.BackColor = System.Drawing.Color.Red
        Me.CouleurET.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CouleurET.Location = New System.Drawing.Point(163, 9)
        Me.CouleurET.Name = "CouleurET"
        Me.CouleurET.Size = New System.Drawing.Size(20, 20)
        Me.CouleurET.TabIndex = 51
        Me.CouleurET.UseVisualStyleBackColor = False
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.Color.Snow
        Me.Panel5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel5.Controls.Add(Me.CouleurOI)
        Me.Panel5.Controls.Add(Me.CheckBoxOi)
        Me.Panel5.Location = New System.Drawing.Point(9, 341)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(190, 41)
        Me.Panel5.TabIndex = 19
        '
        'CouleurOI
        '
        Me.CouleurOI.BackColor = System.Drawing.Color.Red
        Me.CouleurOI.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CouleurOI.Location = New System.Drawing.Point(161, 9)
        Me.CouleurOI.Name = "CouleurOI"
        Me.CouleurOI.Size = New System.Drawing.Size(20, 20)
        Me.CouleurOI.TabIndex = 50
        Me.CouleurOI.UseVisualStyleBackColor = False
        '
        'Panel6
        '
        Me.Panel6.BackColor = System.Drawing.Color.Snow
        Me.Panel6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel6.Controls.Add(Me.CouleurUN)
        Me.Panel6.Controls.Add(Me.CheckBoxUn)
        Me.Panel6.Location = New System.Drawing.Point(9, 388)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(190, 41)
        Me.Panel6.TabIndex = 21
        '
        'CouleurUN
        '
        Me.CouleurUN.BackColor = System.Drawing.Color.Red
        Me.CouleurUN.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CouleurUN.Location = New System.Drawing.Point(161, 10)
        Me.CouleurUN.Name = "CouleurUN"
        Me.CouleurUN.Size = New System.Drawing.Size(20, 20)
        Me.CouleurUN.TabIndex = 50
        Me.CouleurUN.UseVisualStyleBackColor = False
        '
        'Panel7
        '
        Me.Panel7.BackColor = System.Drawing.Color.Snow
        Me.Panel7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel7.Controls.Add(Me.CouleurAN)
        Me.Panel7.Controls.Add(Me.CheckBoxAn)
        Me.Panel7.Location = New System.Drawing.Point(402, 341)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(190, 41)
        Me.Panel7.TabIndex = 20
        '
        'CouleurAN
        '
        Me.CouleurAN.BackColor = System.Drawing.Color.Red
        Me.CouleurAN.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CouleurAN.Location = New System.Drawing.Point(163, 8)
        Me.CouleurAN.Name = "CouleurAN"
        Me.CouleurAN.Size = New System.Drawing.Size(20, 20)
        Me.CouleurAN.TabIndex = 52
        Me.CouleurAN.UseVisualStyleBackColor = False
        '
        'Panel8
        '
        Me.Panel8.BackColor = System.Drawing.Color.Snow
        Me.Panel8.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel8.Controls.Add(Me.CouleurON)
        Me.Panel8.Controls.Add(Me.CheckBoxOn)
        Me.Panel8.Location = New System.Drawing.Point(402, 294)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(190, 41)
        Me.Panel8.TabIndex = 18
        '
        'CouleurON
        '
        Me.CouleurON.BackColor = System.Drawing.Color.Red
        Me.CouleurON.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CouleurON.Location = New System.Drawing.Point(163, 9)
        Me.CouleurON.Name = "CouleurON"
        Me.CouleurON.Size = New System.Drawing.Size(20, 20)
        Me.CouleurON.TabIndex = 52
        Me.CouleurON.UseVisualStyleBackColor = False
        '
        'Panel10
        '
        Me.Panel10.BackColor = System.Drawing.Color.Linen
        Me.Panel10.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel10.Controls.Add(Me.CouleurE)
        Me.Panel10.Controls.Add(Me.CheckBoxEu)
        Me.Panel10.Location = New System.Drawing.Point(205, 12)
        Me.Panel10.Name = "Panel10"
        Me.Panel10.Size = New System.Drawing.Size(190, 41)
        Me.Panel10.TabIndex = 17
        '
        'CouleurE
        '
        Me.CouleurE.BackColor = System.Drawing.Color.Red
        Me.CouleurE.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CouleurE.Location = New System.Drawing.Point(162, 10)
        Me.CouleurE.Name = "CouleurE"
        Me.CouleurE.Size = New System.Drawing.Size(20, 20)
        Me.CouleurE.TabIndex = 50
        Me.CouleurE.UseVisualStyleBackColor = False
        '
        'CheckBoxEu
        '
        Me.CheckBoxEu.AutoSize = True
        Me.CheckBoxEu.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxEu.Location = New System.Drawing.Point(8, 8)
        Me.CheckBoxEu.Name = "CheckBoxEu"
        Me.CheckBoxEu.Size = New System.Drawing.Size(126, 22)
        Me.CheckBoxEu.TabIndex = 9
        Me.CheckBoxEu.Text = "[œ] [ø] eu, oeu"
        Me.CheckBoxEu.UseVisualStyleBackColor = True
        '
        'Panel11
        '
        Me.Panel11.BackColor = System.Drawing.Color.Linen
        Me.Panel11.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel11.Controls.Add(Me.CouleurAI)
        Me.Panel11.Controls.Add(Me.CheckBoxAi)
        Me.Panel11.Location = New System.Drawing.Point(597, 12)
        Me.Panel11.Name = "Panel11"
        Me.Panel11.Size = New System.Drawing.Size(190, 41)
        Me.Panel11.TabIndex = 25
        '
        'CouleurAI
        '
        Me.CouleurAI.BackColor = System.Drawing.Color.Red
        Me.CouleurAI.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CouleurAI.Location = New System.Drawing.Point(161, 10)
        Me.CouleurAI.Name = "CouleurAI"
        Me.CouleurAI.Size = New System.Drawing.Size(20, 20)
        Me.CouleurAI.TabIndex = 52
        Me.CouleurAI.UseVisualStyleBackColor = False
        '
        'CheckBoxAi
        '
        Me.CheckBoxAi.AutoSize = True
        Me.CheckBoxAi.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxAi.Location = New System.Drawing.Point(7, 8)
        Me.CheckBoxAi.Name = "CheckBoxAi"
        Me.CheckBoxAi.Size = New System.Drawing.Size(114, 22)
        Me.CheckBoxAi.TabIndex = 7
        Me.CheckBoxAi.Text = "[ɛ] è, ê, ai, ei"
        Me.CheckBoxAi.UseVisualStyleBackColor = True
        '
        'Panel12
        '
        Me.Panel12.BackColor = System.Drawing.Color.Linen
        Me.Panel12.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel12.Controls.Add(Me.CouleurOU)
        Me.Panel12.Controls.Add(Me.CheckBoxOu)
        Me.Panel12.Location = New System.Drawing.Point(402, 59)
        Me.Panel12.Name = "Panel12"
        Me.Panel12.Size = New System.Drawing.Size(190, 41)
        Me.Panel12.TabIndex = 24
        '
        'CouleurOU
        '
        Me.CouleurOU.BackColor = System.Drawing.Color.Red
        Me.CouleurOU.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CouleurOU.Location = New System.Drawing.Point(163, 6)
        Me.CouleurOU.Name = "CouleurOU"
        Me.CouleurOU.Size = New System.Drawing.Size(20, 20)
        Me.CouleurOU.TabIndex = 52
        Me.CouleurOU.UseVisualStyleBackColor = False
        '
        'Panel13
        '
        Me.Panel13.BackColor = System.Drawing.Color.Linen
        Me.Panel13.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel13.Controls.Add(Me.CouleurO)
        Me.Panel13.Controls.Add(Me.CheckBoxO)
        Me.Panel13.Location = New System.Drawing.Point(9, 59)
        Me.Panel13.Name = "Panel13"
        Me.Panel13.Size = New System.Drawing.Size(190, 41)
        Me.Panel13.TabIndex = 23
        '
        'CouleurO
        '
        Me.CouleurO.BackColor = System.Drawing.Color.Red
        Me.CouleurO.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CouleurO.Location = New System.Drawing.Point(161, 6)
        Me.CouleurO.Name = "CouleurO"
        Me.CouleurO.Size = New System.Drawing.Size(20, 20)
        Me.CouleurO.TabIndex = 15
        Me.CouleurO.UseVisualStyleBackColor = False
        '
        'Panel14
        '
        Me.Panel14.BackColor = System.Drawing.Color.Snow
        Me.Panel14.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel14.Controls.Add(Me.CouleurIEN)
        Me.Panel14.Controls.Add(Me.CheckBoxIen)
        Me.Panel14.Location = New System.Drawing.Point(205, 388)
        Me.Panel14.Name = "Panel14"
        Me.Panel14.Size = New System.Drawing.Size(190, 41)
        Me.Panel14.TabIndex = 22
        '
        'CouleurIEN
        '
        Me.CouleurIEN.BackColor = System.Drawing.Color.Red
        Me.CouleurIEN.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CouleurIEN.Location = New System.Drawing.Point(162, 8)
        Me.CouleurIEN.Name = "CouleurIEN"
        Me.CouleurIEN.Size = New System.Drawing.Size(20, 20)
        Me.CouleurIEN.TabIndex = 52
        Me.CouleurIEN.UseVisualStyleBackColor = False
        '
        'CheckBoxIen
        '
        Me.CheckBoxIen.AutoSize = True
        Me.CheckBoxIen.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxIen.Location = New System.Drawing.Point(8, 8)
        Me.CheckBoxIen.Name = "CheckBoxIen"
        Me.CheckBoxIen.Size = New System.Drawing.Size(48, 22)
        Me.CheckBoxIen.TabIndex = 9
        Me.CheckBoxIen.Text = "ien"
        Me.CheckBoxIen.UseVisualStyleBackColor = True
        '
        'Panel16
        '
        Me.Panel16.BackColor = System.Drawing.Color.Azure
        Me.Panel16.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel16.Controls.Add(Me.CouleurMuette)
        Me.Panel16.Controls.Add(Me.CheckBoxMuette)
        Me.Panel16.Location = New System.Drawing.Point(598, 398)
        Me.Panel16.Name = "Panel16"
        Me.Panel16.Size = New System.Drawing.Size(190, 41)
        Me.Panel16.TabIndex = 26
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
        'Panel15
        '
        Me.Panel15.BackColor = System.Drawing.Color.Honeydew
        Me.Panel15.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel15.Controls.Add(Me.CouleurJ)
        Me.Panel15.Controls.Add(Me.CheckBoxJ)
        Me.Panel15.Location = New System.Drawing.Point(402, 153)
        Me.Panel15.Name = "Panel15"
        Me.Panel15.Size = New System.Drawing.Size(190, 41)
        Me.Panel15.TabIndex = 35
        '
        'CouleurJ
        '
        Me.CouleurJ.BackColor = System.Drawing.Color.Red
        Me.CouleurJ.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CouleurJ.Location = New System.Drawing.Point(163, 5)
        Me.CouleurJ.Name = "CouleurJ"
        Me.CouleurJ.Size = New System.Drawing.Size(20, 20)
        Me.CouleurJ.TabIndex = 52
        Me.CouleurJ.UseVisualStyleBackColor = False
        '
        'CheckBoxJ
        '
        Me.CheckBoxJ.AutoSize = True
        Me.CheckBoxJ.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxJ.Location = New System.Drawing.Point(6, 6)
        Me.CheckBoxJ.Name = "CheckBoxJ"
        Me.CheckBoxJ.Size = New System.Drawing.Size(94, 22)
        Me.CheckBoxJ.TabIndex = 22
        Me.CheckBoxJ.Text = "[ʒ] j, g, ge"
        Me.CheckBoxJ.UseVisualStyleBackColor = True
        '
        'Panel17
        '
        Me.Panel17.BackColor = System.Drawing.Color.Honeydew
        Me.Panel17.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel17.Controls.Add(Me.CouleurF)
        Me.Panel17.Controls.Add(Me.CheckBoxF)
        Me.Panel17.Location = New System.Drawing.Point(9, 153)
        Me.Panel17.Name = "Panel17"
        Me.Panel17.Size = New System.Drawing.Size(190, 41)
        Me.Panel17.TabIndex = 34
        '
        'CouleurF
        '
        Me.CouleurF.BackColor = System.Drawing.Color.Red
        Me.CouleurF.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CouleurF.Location = New System.Drawing.Point(161, 5)
        Me.CouleurF.Name = "CouleurF"
        Me.CouleurF.Size = New System.Drawing.Size(20, 20)
        Me.CouleurF.TabIndex = 17
        Me.CouleurF.UseVisualStyleBackColor = False
        '
        'CheckBoxF
        '
        Me.CheckBoxF.AutoSize = True
        Me.CheckBoxF.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxF.Location = New System.Drawing.Point(6, 6)
        Me.CheckBoxF.Name = "CheckBoxF"
        Me.CheckBoxF.Size = New System.Drawing.Size(80, 22)
        Me.CheckBoxF.TabIndex = 19
        Me.CheckBoxF.Text = "[f] f,ff,ph"
        Me.CheckBoxF.UseVisualStyleBackColor = True
        '
        'Panel18
        '
        Me.Panel18.BackColor = System.Drawing.Color.Honeydew
        Me.Panel18.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel18.Controls.Add(Me.CouleurS)
        Me.Panel18.Controls.Add(Me.CheckBoxS)
        Me.Panel18.Location = New System.Drawing.Point(205, 106)
        Me.Panel18.Name = "Panel18"
        Me.Panel18.Size = New System.Drawing.Size(190, 41)
        Me.Panel18.TabIndex = 33
        '
        'CouleurS
        '
        Me.CouleurS.BackColor = System.Drawing.Color.Red
        Me.CouleurS.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CouleurS.Location = New System.Drawing.Point(162, 9)
        Me.CouleurS.Name = "CouleurS"
        Me.CouleurS.Size = New System.Drawing.Size(20, 20)
        Me.CouleurS.TabIndex = 52
        Me.CouleurS.UseVisualStyleBackColor = False
        '
        'CheckBoxS
        '
        Me.CheckBoxS.AutoSize = True
        Me.CheckBoxS.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxS.Location = New System.Drawing.Point(8, 9)
        Me.CheckBoxS.Name = "CheckBoxS"
        Me.CheckBoxS.Size = New System.Drawing.Size(111, 22)
        Me.CheckBoxS.TabIndex = 16
        Me.CheckBoxS.Text = "[s] c, ç, s, ss"
        Me.CheckBoxS.UseVisualStyleBackColor = True
        '
        'Panel19
        '
        Me.Panel19.BackColor = System.Drawing.Color.Honeydew
        Me.Panel19.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel19.Controls.Add(Me.CouleurGN)
        Me.Panel19.Controls.Add(Me.CheckBoxGn)
        Me.Panel19.Location = New System.Drawing.Point(402, 200)
        Me.Panel19.Name = "Panel19"
        Me.Panel19.Size = New System.Drawing.Size(190, 41)
        Me.Panel19.TabIndex = 32
        '
        'CouleurGN
        '
        Me.CouleurGN.BackColor = System.Drawing.Color.Red
        Me.CouleurGN.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CouleurGN.Location = New System.Drawing.Point(163, 5)
        Me.CouleurGN.Name = "CouleurGN"
        Me.CouleurGN.Size = New System.Drawing.Size(20, 20)
        Me.CouleurGN.TabIndex = 52
        Me.CouleurGN.UseVisualStyleBackColor = False
        '
        'CheckBoxGn
        '
        Me.CheckBoxGn.AutoSize = True
        Me.CheckBoxGn.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxGn.Location = New System.Drawing.Point(6, 5)
        Me.CheckBoxGn.Name = "CheckBoxGn"
        Me.CheckBoxGn.Size = New System.Drawing.Size(65, 22)
        Me.CheckBoxGn.TabIndex = 21
        Me.CheckBoxGn.Text = "[ɲ] gn"
        Me.CheckBoxGn.UseVisualStyleBackColor = True
        '
        'Panel20
        '
        Me.Panel20.BackColor = System.Drawing.Color.Honeydew
        Me.Panel20.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel20.Controls.Add(Me.CouleurG)
        Me.Panel20.Controls.Add(Me.CheckBoxG)
        Me.Panel20.Location = New System.Drawing.Point(205, 153)
        Me.Panel20.Name = "Panel20"
        Me.Panel20.Size = New System.Drawing.Size(190, 41)
        Me.Panel20.TabIndex = 30
        '
        'CouleurG
        '
        Me.CouleurG.BackColor = System.Drawing.Color.Red
        Me.CouleurG.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CouleurG.Location = New System.Drawing.Point(162, 5)
        Me.CouleurG.Name = "CouleurG"
        Me.CouleurG.Size = New System.Drawing.Size(20, 20)
        Me.CouleurG.TabIndex = 52
        Me.CouleurG.UseVisualStyleBackColor = False
        '
        'CheckBoxG
        '
        Me.CheckBoxG.AutoSize = True
        Me.CheckBoxG.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxG.Location = New System.Drawing.Point(8, 6)
        Me.CheckBoxG.Name = "CheckBoxG"
        Me.CheckBoxG.Size = New System.Drawing.Size(94, 22)
        Me.CheckBoxG.TabIndex = 20
        Me.CheckBoxG.Text = "[g] c, g,gu"
        Me.CheckBoxG.UseVisualStyleBackColor = True
        '
        'Panel21
        '
        Me.Panel21.BackColor = System.Drawing.Color.Honeydew
        Me.Panel21.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel21.Controls.Add(Me.CouleurD)
        Me.Panel21.Controls.Add(Me.CheckBoxD)
        Me.Panel21.Location = New System.Drawing.Point(599, 106)
        Me.Panel21.Name = "Panel21"
        Me.Panel21.Size = New System.Drawing.Size(190, 41)
        Me.Panel21.TabIndex = 28
        '
        'CouleurD
        '
        Me.CouleurD.BackColor = System.Drawing.Color.Red
        Me.CouleurD.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CouleurD.Location = New System.Drawing.Point(161, 9)
        Me.CouleurD.Name = "CouleurD"
        Me.CouleurD.Size = New System.Drawing.Size(20, 20)
        Me.CouleurD.TabIndex = 52
        Me.CouleurD.UseVisualStyleBackColor = False
        '
        'CheckBoxD
        '
        Me.CheckBoxD.AutoSize = True
        Me.CheckBoxD.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxD.Location = New System.Drawing.Point(7, 9)
        Me.CheckBoxD.Name = "CheckBoxD"
        Me.CheckBoxD.Size = New System.Drawing.Size(79, 22)
        Me.CheckBoxD.TabIndex = 18
        Me.CheckBoxD.Text = "[d] d,dd"
        Me.CheckBoxD.UseVisualStyleBackColor = True
        '
        'Panel22
        '
        Me.Panel22.BackColor = System.Drawing.Color.Honeydew
        Me.Panel22.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel22.Controls.Add(Me.CouleurK)
        Me.Panel22.Controls.Add(Me.CheckBoxK)
        Me.Panel22.Location = New System.Drawing.Point(402, 106)
        Me.Panel22.Name = "Panel22"
        Me.Panel22.Size = New System.Drawing.Size(190, 41)
        Me.Panel22.TabIndex = 31
        '
        'CouleurK
        '
        Me.CouleurK.BackColor = System.Drawing.Color.Red
        Me.CouleurK.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CouleurK.Location = New System.Drawing.Point(163, 7)
        Me.CouleurK.Name = "CouleurK"
        Me.CouleurK.Size = New System.Drawing.Size(20, 20)
        Me.CouleurK.TabIndex = 52
        Me.CouleurK.UseVisualStyleBackColor = False
        '
        'CheckBoxK
        '
        Me.CheckBoxK.AutoSize = True
        Me.CheckBoxK.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxK.Location = New System.Drawing.Point(6, 9)
        Me.CheckBoxK.Name = "CheckBoxK"
        Me.CheckBoxK.Size = New System.Drawing.Size(88, 22)
        Me.CheckBoxK.TabIndex = 15
        Me.CheckBoxK.Text = "[k] c, k, q"
        Me.CheckBoxK.UseVisualStyleBackColor = True
        '
        'Panel23
        '
        Me.Panel23.BackColor = System.Drawing.Color.Honeydew
        Me.Panel23.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel23.Controls.Add(Me.CouleurB)
        Me.Panel23.Controls.Add(Me.CheckBoxB)
        Me.Panel23.Location = New System.Drawing.Point(9, 106)
        Me.Panel23.Name = "Panel23"
        Me.Panel23.Size = New System.Drawing.Size(190, 41)
        Me.Panel23.TabIndex = 29
        '
        'CouleurB
        '
        Me.CouleurB.BackColor = System.Drawing.Color.Red
        Me.CouleurB.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CouleurB.Location = New System.Drawing.Point(161, 8)
        Me.CouleurB.Name = "CouleurB"
        Me.CouleurB.Size = New System.Drawing.Size(20, 20)
        Me.CouleurB.TabIndex = 16
        Me.CouleurB.UseVisualStyleBackColor = False
        '
        'CheckBoxB
        '
        Me.CheckBoxB.AutoSize = True
        Me.CheckBoxB.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxB.Location = New System.Drawing.Point(6, 9)
        Me.CheckBoxB.Name = "CheckBoxB"
        Me.CheckBoxB.Size = New System.Drawing.Size(83, 22)
        Me.CheckBoxB.TabIndex = 14
        Me.CheckBoxB.Text = "[b] b, bb"
        Me.CheckBoxB.UseVisualStyleBackColor = True
        '
        'Panel24
        '
        Me.Panel24.BackColor = System.Drawing.Color.Honeydew
        Me.Panel24.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel24.Controls.Add(Me.CouleurZ)
        Me.Panel24.Controls.Add(Me.CheckBoxZ)
        Me.Panel24.Location = New System.Drawing.Point(599, 247)
        Me.Panel24.Name = "Panel24"
        Me.Panel24.Size = New System.Drawing.Size(190, 41)
        Me.Panel24.TabIndex = 27
        '
        'CouleurZ
        '
        Me.CouleurZ.BackColor = System.Drawing.Color.Red
        Me.CouleurZ.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CouleurZ.Location = New System.Drawing.Point(161, 7)
        Me.CouleurZ.Name = "CouleurZ"
        Me.CouleurZ.Size = New System.Drawing.Size(20, 20)
        Me.CouleurZ.TabIndex = 52
        Me.CouleurZ.UseVisualStyleBackColor = False
        '
        'CheckBoxZ
        '
        Me.CheckBoxZ.AutoSize = True
        Me.CheckBoxZ.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxZ.Location = New System.Drawing.Point(7, 7)
        Me.CheckBoxZ.Name = "CheckBoxZ"
        Me.CheckBoxZ.Size = New System.Drawing.Size(69, 22)
        Me.CheckBoxZ.TabIndex = 17
        Me.CheckBoxZ.Text = "[z] s, z"
        Me.CheckBoxZ.UseVisualStyleBackColor = True
        '
        'Panel27
        '
        Me.Panel27.BackColor = System.Drawing.Color.Honeydew
        Me.Panel27.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel27.Controls.Add(Me.CouleurL)
        Me.Panel27.Controls.Add(Me.CheckBoxL)
        Me.Panel27.Location = New System.Drawing.Point(599, 153)
        Me.Panel27.Name = "Panel27"
        Me.Panel27.Size = New System.Drawing.Size(190, 41)
        Me.Panel27.TabIndex = 36
        '
        'CouleurL
        '
        Me.CouleurL.BackColor = System.Drawing.Color.Red
        Me.CouleurL.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CouleurL.Location = New System.Drawing.Point(161, 6)
        Me.CouleurL.Name = "CouleurL"
        Me.CouleurL.Size = New System.Drawing.Size(20, 20)
        Me.CouleurL.TabIndex = 52
        Me.CouleurL.UseVisualStyleBackColor = False
        '
        'CheckBoxL
        '
        Me.CheckBoxL.AutoSize = True
        Me.CheckBoxL.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxL.Location = New System.Drawing.Point(7, 6)
        Me.CheckBoxL.Name = "CheckBoxL"
        Me.CheckBoxL.Size = New System.Drawing.Size(59, 22)
        Me.CheckBoxL.TabIndex = 15
        Me.CheckBoxL.Text = "[l] l, ll"
        Me.CheckBoxL.UseVisualStyleBackColor = True
        '
        'Panel34
        '
        Me.Panel34.BackColor = System.Drawing.Color.Honeydew
        Me.Panel34.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel34.Controls.Add(Me.CouleurM)
        Me.Panel34.Controls.Add(Me.CheckBoxM)
        Me.Panel34.Location = New System.Drawing.Point(9, 200)
        Me.Panel34.Name = "Panel34"
        Me.Panel34.Size = New System.Drawing.Size(190, 41)
        Me.Panel34.TabIndex = 37
        '
        'CouleurM
        '
        Me.CouleurM.BackColor = System.Drawing.Color.Red
        Me.CouleurM.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CouleurM.Location = New System.Drawing.Point(161, 5)
        Me.CouleurM.Name = "CouleurM"
        Me.CouleurM.Size = New System.Drawing.Size(20, 20)
        Me.CouleurM.TabIndex = 50
        Me.CouleurM.UseVisualStyleBackColor = False
        '
        'CheckBoxM
        '
        Me.CheckBoxM.AutoSize = True
        Me.CheckBoxM.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxM.Location = New System.Drawing.Point(6, 5)
        Me.CheckBoxM.Name = "CheckBoxM"
        Me.CheckBoxM.Size = New System.Drawing.Size(95, 22)
        Me.CheckBoxM.TabIndex = 15
        Me.CheckBoxM.Text = "[m] m,mm"
        Me.CheckBoxM.UseVisualStyleBackColor = True
        '
        'Panel35
        '
        Me.Panel35.BackColor = System.Drawing.Color.Honeydew
        Me.Panel35.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel35.Controls.Add(Me.CouleurN)
        Me.Panel35.Controls.Add(Me.CheckBoxN)
        Me.Panel35.Location = New System.Drawing.Point(205, 200)
        Me.Panel35.Name = "Panel35"
        Me.Panel35.Size = New System.Drawing.Size(190, 41)
        Me.Panel35.TabIndex = 38
        '
        'CouleurN
        '
        Me.CouleurN.BackColor = System.Drawing.Color.Red
        Me.CouleurN.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CouleurN.Location = New System.Drawing.Point(162, 5)
        Me.CouleurN.Name = "CouleurN"
        Me.CouleurN.Size = New System.Drawing.Size(20, 20)
        Me.CouleurN.TabIndex = 52
        Me.CouleurN.UseVisualStyleBackColor = False
        '
        'CheckBoxN
        '
        Me.CheckBoxN.AutoSize = True
        Me.CheckBoxN.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxN.Location = New System.Drawing.Point(8, 5)
        Me.CheckBoxN.Name = "CheckBoxN"
        Me.CheckBoxN.Size = New System.Drawing.Size(79, 22)
        Me.CheckBoxN.TabIndex = 15
        Me.CheckBoxN.Text = "[n] n, nn"
        Me.CheckBoxN.UseVisualStyleBackColor = True
        '
        'Panel36
        '
        Me.Panel36.BackColor = System.Drawing.Color.Honeydew
        Me.Panel36.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel36.Controls.Add(Me.CouleurP)
        Me.Panel36.Controls.Add(Me.CheckBoxP)
        Me.Panel36.Location = New System.Drawing.Point(599, 200)
        Me.Panel36.Name = "Panel36"
        Me.Panel36.Size = New System.Drawing.Size(190, 41)
        Me.Panel36.TabIndex = 31
        '
        'CouleurP
        '
        Me.CouleurP.BackColor = System.Drawing.Color.Red
        Me.CouleurP.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CouleurP.Location = New System.Drawing.Point(161, 5)
        Me.CouleurP.Name = "CouleurP"
        Me.CouleurP.Size = New System.Drawing.Size(20, 20)
        Me.CouleurP.TabIndex = 52
        Me.CouleurP.UseVisualStyleBackColor = False
        '
        'CheckBoxP
        '
        Me.CheckBoxP.AutoSize = True
        Me.CheckBoxP.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxP.Location = New System.Drawing.Point(7, 5)
        Me.CheckBoxP.Name = "CheckBoxP"
        Me.CheckBoxP.Size = New System.Drawing.Size(83, 22)
        Me.CheckBoxP.TabIndex = 20
        Me.CheckBoxP.Text = "[p] p, pp"
        Me.CheckBoxP.UseVisualStyleBackColor = True
        '
        'Panel37
        '
        Me.Panel37.BackColor = System.Drawing.Color.Honeydew
        Me.Panel37.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel37.Controls.Add(Me.CouleurR)
        Me.Panel37.Controls.Add(Me.CheckBoxR)
        Me.Panel37.Location = New System.Drawing.Point(9, 247)
        Me.Panel37.Name = "Panel37"
        Me.Panel37.Size = New System.Drawing.Size(190, 41)
        Me.Panel37.TabIndex = 36
        '
        'CouleurR
        '
        Me.CouleurR.BackColor = System.Drawing.Color.Red
        Me.CouleurR.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CouleurR.Location = New System.Drawing.Point(161, 7)
        Me.CouleurR.Name = "CouleurR"
        Me.CouleurR.Size = New System.Drawing.Size(20, 20)
        Me.CouleurR.TabIndex = 50
        Me.CouleurR.UseVisualStyleBackColor = False
        '
        'CheckBoxR
        '
        Me.CheckBoxR.AutoSize = True
        Me.CheckBoxR.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxR.Location = New System.Drawing.Point(6, 7)
        Me.CheckBoxR.Name = "CheckBoxR"
        Me.CheckBoxR.Size = New System.Drawing.Size(66, 22)
        Me.CheckBoxR.TabIndex = 22
        Me.CheckBoxR.Text = "[r] r, rr"
        Me.CheckBoxR.UseVisualStyleBackColor = True
        '
        'Panel38
        '
        Me.Panel38.BackColor = System.Drawing.Color.Honeydew
        Me.Panel38.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel38.Controls.Add(Me.CouleurT)
        Me.Panel38.Controls.Add(Me.CheckBoxT)
        Me.Panel38.Location = New System.Drawing.Point(205, 247)
        Me.Panel38.Name = "Panel38"
        Me.Panel38.Size = New System.Drawing.Size(190, 41)
        Me.Panel38.TabIndex = 42
        '
        'CouleurT
        '
        Me.CouleurT.BackColor = System.Drawing.Color.Red
        Me.CouleurT.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CouleurT.Location = New System.Drawing.Point(162, 9)
        Me.CouleurT.Name = "CouleurT"
        Me.CouleurT.Size = New System.Drawing.Size(20, 20)
        Me.CouleurT.TabIndex = 52
        Me.CouleurT.UseVisualStyleBackColor = False
        '
        'CheckBoxT
        '
        Me.CheckBoxT.AutoSize = True
        Me.CheckBoxT.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxT.Location = New System.Drawing.Point(8, 7)
        Me.CheckBoxT.Name = "CheckBoxT"
        Me.CheckBoxT.Size = New System.Drawing.Size(83, 22)
        Me.CheckBoxT.TabIndex = 22
        Me.CheckBoxT.Text = "[t] t, th, tt"
        Me.CheckBoxT.UseVisualStyleBackColor = True
        '
        'Panel39
        '
        Me.Panel39.BackColor = System.Drawing.Color.Honeydew
        Me.Panel39.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel39.Controls.Add(Me.CouleurV)
        Me.Panel39.Controls.Add(Me.CheckBoxV)
        Me.Panel39.Location = New System.Drawing.Point(402, 247)
        Me.Panel39.Name = "Panel39"
        Me.Panel39.Size = New System.Drawing.Size(190, 41)
        Me.Panel39.TabIndex = 37
        '
        'CouleurV
        '
        Me.CouleurV.BackColor = System.Drawing.Color.Red
        Me.CouleurV.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CouleurV.Location = New System.Drawing.Point(163, 9)
        Me.CouleurV.Name = "CouleurV"
        Me.CouleurV.Size = New System.Drawing.Size(20, 20)
        Me.CouleurV.TabIndex = 52
        Me.CouleurV.UseVisualStyleBackColor = False
        '
        'CheckBoxV
        '
        Me.CheckBoxV.AutoSize = True
        Me.CheckBoxV.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxV.Location = New System.Drawing.Point(6, 3)
        Me.CheckBoxV.Name = "CheckBoxV"
        Me.CheckBoxV.Size = New System.Drawing.Size(71, 22)
        Me.CheckBoxV.TabIndex = 15
        Me.CheckBoxV.Text = "[v] v, w"
        Me.CheckBoxV.UseVisualStyleBackColor = True
        '
        'Panel40
        '
        Me.Panel40.BackColor = System.Drawing.Color.Honeydew
        Me.Panel40.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel40.Controls.Add(Me.CouleurCH)
        Me.Panel40.Controls.Add(Me.CheckBoxCh)
        Me.Panel40.Location = New System.Drawing.Point(9, 294)
        Me.Panel40.Name = "Panel40"
        Me.Panel40.Size = New System.Drawing.Size(190, 41)
        Me.Panel40.TabIndex = 38
        '
        'CouleurCH
        '
        Me.CouleurCH.BackColor = System.Drawing.Color.Red
        Me.CouleurCH.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CouleurCH.Location = New System.Drawing.Point(161, 9)
        Me.CouleurCH.Name = "CouleurCH"
        Me.CouleurCH.Size = New System.Drawing.Size(20, 20)
        Me.CouleurCH.TabIndex = 50
        Me.CouleurCH.UseVisualStyleBackColor = False
        '
        'CheckBoxCh
        '
        Me.CheckBoxCh.AutoSize = True
        Me.CheckBoxCh.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxCh.Location = New System.Drawing.Point(6, 8)
        Me.CheckBoxCh.Name = "CheckBoxCh"
        Me.CheckBoxCh.Size = New System.Drawing.Size(83, 22)
        Me.CheckBoxCh.TabIndex = 15
        Me.CheckBoxCh.Text = "[ʃ] ch, sh"
        Me.CheckBoxCh.UseVisualStyleBackColor = True
        '
        'Panel41
        '
        Me.Panel41.BackColor = System.Drawing.Color.Honeydew
        Me.Panel41.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel41.Controls.Add(Me.CouleurING)
        Me.Panel41.Controls.Add(Me.CheckBoxIng)
        Me.Panel41.Location = New System.Drawing.Point(205, 294)
        Me.Panel41.Name = "Panel41"
        Me.Panel41.Size = New System.Drawing.Size(190, 41)
        Me.Panel41.TabIndex = 39
        '
        'CouleurING
        '
        Me.CouleurING.BackColor = System.Drawing.Color.Red
        Me.CouleurING.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CouleurING.Location = New System.Drawing.Point(162, 8)
        Me.CouleurING.Name = "CouleurING"
        Me.CouleurING.Size = New System.Drawing.Size(20, 20)
        Me.CouleurING.TabIndex = 52
        Me.CouleurING.UseVisualStyleBackColor = False
        '
        'CheckBoxIng
        '
        Me.CheckBoxIng.AutoSize = True
        Me.CheckBoxIng.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxIng.Location = New System.Drawing.Point(8, 8)
        Me.CheckBoxIng.Name = "CheckBoxIng"
        Me.CheckBoxIng.Size = New System.Drawing.Size(69, 22)
        Me.CheckBoxIng.TabIndex = 15
        Me.CheckBoxIng.Text = "[ŋ] ing"
        Me.CheckBoxIng.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.souligne)
        Me.GroupBox1.Controls.Add(Me.gras)
        Me.GroupBox1.Controls.Add(Me.col)
        Me.GroupBox1.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(232, 445)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(259, 63)
        Me.GroupBox1.TabIndex = 45
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Affichage des sons"
        '
        'souligne
        '
        Me.souligne.AutoSize = True
        Me.souligne.Location = New System.Drawing.Point(163, 25)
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
        Me.gras.Location = New System.Drawing.Point(96, 25)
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
        Me.col.Location = New System.Drawing.Point(9, 25)
        Me.col.Name = "col"
        Me.col.Size = New System.Drawing.Size(81, 22)
        Me.col.TabIndex = 0
        Me.col.Text = "Couleur"
        Me.col.UseVisualStyleBackColor = True
        '
        'Panel25
        '
        Me.Panel25.BackColor = System.Drawing.Color.Snow
        Me.Panel25.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel25.Controls.Add(Me.CouleurOIN)
        Me.Panel25.Controls.Add(Me.CheckBoxOin)
        Me.Panel25.Location = New System.Drawing.Point(205, 341)
        Me.Panel25.Name = "Panel25"
        Me.Panel25.Size = New System.Drawing.Size(190, 41)
        Me.Panel25.TabIndex = 29
        '
        'CouleurOIN
        '
        Me.CouleurOIN.BackColor = System.Drawing.Color.Red
        Me.CouleurOIN.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CouleurOIN.Location = New System.Drawing.Point(162, 9)
        Me.CouleurOIN.Name = "CouleurOIN"
        Me.CouleurOIN.Size = New System.Drawing.Size(20, 20)
        Me.CouleurOIN.TabIndex = 52
        Me.CouleurOIN.UseVisualStyleBackColor = False
        '
        'CheckBoxOin
        '
        Me.CheckBoxOin.AutoSize = True
        Me.CheckBoxOin.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxOin.Location = New System.Drawing.Point(8, 7)
        Me.CheckBoxOin.Name = "CheckBoxOin"
        Me.CheckBoxOin.Size = New System.Drawing.Size(85, 22)
        Me.CheckBoxOin.TabIndex = 13
        Me.CheckBoxOin.Text = "oin, ouin"
        Me.CheckBoxOin.UseVisualStyleBackColor = True
        '
        'Panel26
        '
        Me.Panel26.BackColor = System.Drawing.Color.Snow
        Me.Panel26.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel26.Controls.Add(Me.CouleurION)
        Me.Panel26.Controls.Add(Me.CheckBoxIon)
        Me.Panel26.Location = New System.Drawing.Point(599, 294)
        Me.Panel26.Name = "Panel26"
        Me.Panel26.Size = New System.Drawing.Size(190, 41)
        Me.Panel26.TabIndex = 28
        '
        'CouleurION
        '
        Me.CouleurION.BackColor = System.Drawing.Color.Red
        Me.CouleurION.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CouleurION.Location = New System.Drawing.Point(161, 8)
        Me.CouleurION.Name = "CouleurION"
        Me.CouleurION.Size = New System.Drawing.Size(20, 20)
        Me.CouleurION.TabIndex = 52
        Me.CouleurION.UseVisualStyleBackColor = False
        '
        'CheckBoxIon
        '
        Me.CheckBoxIon.AutoSize = True
        Me.CheckBoxIon.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxIon.Location = New System.Drawing.Point(7, 8)
        Me.CheckBoxIon.Name = "CheckBoxIon"
        Me.CheckBoxIon.Size = New System.Drawing.Size(48, 22)
        Me.CheckBoxIon.TabIndex = 11
        Me.CheckBoxIon.Text = "ion"
        Me.CheckBoxIon.UseVisualStyleBackColor = True
        '
        'Panel28
        '
        Me.Panel28.BackColor = System.Drawing.Color.Snow
        Me.Panel28.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel28.Controls.Add(Me.CouleurAIL)
        Me.Panel28.Controls.Add(Me.CheckBoxIl)
        Me.Panel28.Location = New System.Drawing.Point(402, 388)
        Me.Panel28.Name = "Panel28"
        Me.Panel28.Size = New System.Drawing.Size(190, 41)
        Me.Panel28.TabIndex = 27
        '
        'CouleurAIL
        '
        Me.CouleurAIL.BackColor = System.Drawing.Color.Red
        Me.CouleurAIL.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CouleurAIL.Location = New System.Drawing.Point(163, 9)
        Me.CouleurAIL.Name = "CouleurAIL"
        Me.CouleurAIL.Size = New System.Drawing.Size(20, 20)
        Me.CouleurAIL.TabIndex = 52
        Me.CouleurAIL.UseVisualStyleBackColor = False
        '
        'CheckBoxIl
        '
        Me.CheckBoxIl.AutoSize = True
        Me.CheckBoxIl.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxIl.Location = New System.Drawing.Point(6, 8)
        Me.CheckBoxIl.Name = "CheckBoxIl"
        Me.CheckBoxIl.Size = New System.Drawing.Size(106, 22)
        Me.CheckBoxIl.TabIndex = 11
        Me.CheckBoxIl.Text = "[j] (a/e/eu) il"
        Me.CheckBoxIl.UseVisualStyleBackColor = True
        '
        'Panel29
        '
        Me.Panel29.BackColor = System.Drawing.Color.Snow
        Me.Panel29.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel29.Controls.Add(Me.CouleurIN)
        Me.Panel29.Controls.Add(Me.CheckBoxIn)
        Me.Panel29.Location = New System.Drawing.Point(599, 341)
        Me.Panel29.Name = "Panel29"
        Me.Panel29.Size = New System.Drawing.Size(190, 51)
        Me.Panel29.TabIndex = 46
        '
        'CouleurIN
        '
        Me.CouleurIN.BackColor = System.Drawing.Color.Red
        Me.CouleurIN.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CouleurIN.Location = New System.Drawing.Point(161, 9)
        Me.CouleurIN.Name = "CouleurIN"
        Me.CouleurIN.Size = New System.Drawing.Size(20, 20)
        Me.CouleurIN.TabIndex = 17
        Me.CouleurIN.UseVisualStyleBackColor = False
        '
        'BtnDeselectionner
        '
        Me.BtnDeselectionner.Location = New System.Drawing.Point(497, 480)
        Me.BtnDeselectionner.Name = "BtnDeselectionner"
        Me.BtnDeselectionner.Size = New System.Drawing.Size(133, 27)
        Me.BtnDeselectionner.TabIndex = 47
        Me.BtnDeselectionner.Text = "Déselectionner tout"
        Me.BtnDeselectionner.UseVisualStyleBackColor = True
        '
        'ChargerCouleur
        '
        Me.ChargerCouleur.Location = New System.Drawing.Point(9, 435)
        Me.ChargerCouleur.Name = "ChargerCouleur"
        Me.ChargerCouleur.Size = New System.Drawing.Size(80, 38)
        Me.ChargerCouleur.TabIndex = 48
        Me.ChargerCouleur.Text = "Charger les couleurs"
        Me.ChargerCouleur.UseVisualStyleBackColor = True
        '
        'EnregistrerConfig
        '
        Me.EnregistrerConfig.Location = New System.Drawing.Point(9, 479)
        Me.EnregistrerConfig.Name = "EnregistrerConfig"
        Me.EnregistrerConfig.Size = New System.Drawing.Size(80, 38)
        Me.EnregistrerConfig.TabIndex = 49
        Me.EnregistrerConfig.Text = "Enregistrer les couleurs"
        Me.EnregistrerConfig.UseVisualStyleBackColor = True
        '
        'BtnRAZ
        '
        Me.BtnRAZ.Location = New System.Drawing.Point(497, 444)
        Me.BtnRAZ.Name = "BtnRAZ"
        Me.BtnRAZ.Size = New System.Drawing.Size(133, 27)
        Me.BtnRAZ.TabIndex = 50
        Me.BtnRAZ.Text = "Effacer la mise en forme"
        Me.BtnRAZ.UseVisualStyleBackColor = True
        '
        'ChargerSelection
        '
        Me.ChargerSelection.Location = New System.Drawing.Point(95, 435)
        Me.ChargerSelection.Name = "ChargerSelection"
        Me.ChargerSelection.Size = New System.Drawing.Size(111, 38)
        Me.ChargerSelection.TabIndex = 51
        Me.ChargerSelection.Text = "Charger la sélection précédente"
        Me.ChargerSelection.UseVisualStyleBackColor = True
        '
        'EnregistrerSelection
        '
        Me.EnregistrerSelection.Location = New System.Drawing.Point(95, 478)
        Me.EnregistrerSelection.Name = "EnregistrerSelection"
        Me.EnregistrerSelection.Size = New System.Drawing.Size(111, 38)
        Me.EnregistrerSelection.TabIndex = 52
        Me.EnregistrerSelection.Text = "Enregistrer la sélection"
        Me.EnregistrerSelection.UseVisualStyleBackColor = True
        '
        'phoneme
        '
        Me.AcceptButton = Me.OK_Button
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(797, 519)
        Me.Controls.Add(Me.EnregistrerSelection)
        Me.Controls.Add(Me.ChargerSelection)
        Me.Controls.Add(Me.BtnRAZ)
        Me.Controls.Add(Me.EnregistrerConfig)
        Me.Controls.Add(Me.ChargerCouleur)
        Me.Controls.Add(Me.BtnDeselectionner)
        Me.Controls.Add(Me.Panel29)
        Me.Controls.Add(Me.Panel25)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Panel26)
        Me.Controls.Add(Me.Panel28)
        Me.Controls.Add(Me.Panel41)
        Me.Controls.Add(Me.Panel40)
        Me.Controls.Add(Me.Panel39)
        Me.Controls.Add(Me.Panel38)
        Me.Controls.Add(Me.Panel37)
        Me.Controls.Add(Me.Panel36)
        Me.Controls.Add(Me.Panel35)
        Me.Controls.Add(Me.Panel34)
        Me.Controls.Add(Me.Panel15)
        Me.Controls.Add(Me.Panel17)
        Me.Controls.Add(Me.Panel27)
        Me.Controls.Add(Me.Panel18)
        Me.Controls.Add(Me.Panel19)
        Me.Controls.Add(Me.Panel20)
        Me.Controls.Add(Me.Panel21)
        Me.Controls.Add(Me.Panel22)
        Me.Controls.Add(Me.Panel23)
        Me.Controls.Add(Me.Panel24)
        Me.Controls.Add(Me.Panel16)
        Me.Controls.Add(Me.Panel11)
        Me.Controls.Add(Me.Panel12)
        Me.Controls.Add(Me.Panel13)
        Me.Controls.Add(Me.Panel14)
        Me.Controls.Add(Me.Panel10)
        Me.Controls.Add(Me.Panel5)
        Me.Controls.Add(Me.Panel6)
        Me.Controls.Add(Me.Panel7)
        Me.Controls.Add(Me.Panel8)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "phoneme"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "phonemes et sons complexes"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        Me.Panel7.ResumeLayout(False)
        Me.Panel7.PerformLayout()
        Me.Panel8.ResumeLayout(False)
        Me.Panel8.PerformLayout()
        Me.Panel10.ResumeLayout(False)
        Me.Panel10.PerformLayout()
        Me.Panel11.ResumeLayout(False)
        Me.Panel11.PerformLayout()
        Me.Panel12.ResumeLayout(False)
        Me.Panel12.PerformLayout()
        Me.Panel13.ResumeLayout(False)
        Me.Panel13.PerformLayout()
        Me.Panel14.ResumeLayout(False)
        Me.Panel14.PerformLayout()
        Me.Panel16.ResumeLayout(False)
        Me.Panel16.PerformLayout()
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
        Me.Panel21.ResumeLayout(False)
        Me.Panel21.PerformLayout()
        Me.Panel22.ResumeLayout(False)
        Me.Panel22.PerformLayout()
        Me.Panel23.ResumeLayout(False)
        Me.Panel23.PerformLayout()
        Me.Panel24.ResumeLayout(False)
        Me.Panel24.PerformLayout()
        Me.Panel27.ResumeLayout(False)
        Me.Panel27.PerformLayout()
        Me.Panel34.ResumeLayout(False)
        Me.Panel34.PerformLayout()
        Me.Panel35.ResumeLayout(False)
        Me.Panel35.PerformLayout()
        Me.Panel36.ResumeLayout(False)
        Me.Panel36.PerformLayout()
        Me.Panel37.ResumeLayout(False)
        Me.Panel37.PerformLayout()
        Me.Panel38.ResumeLayout(False)
        Me.Panel38.PerformLayout()
        Me.Panel39.ResumeLayout(False)
        Me.Panel39.PerformLayout()
        Me.Panel40.ResumeLayout(False)
        Me.Panel40.PerformLayout()
        Me.Panel41.ResumeLayout(False)
        Me.Panel41.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.Panel25.ResumeLayout(False)
        Me.Panel25.PerformLayout()
        Me.Panel26.ResumeLayout(False)
        Me.Panel26.PerformLayout()
        Me.Panel28.ResumeLayout(False)
        Me.Panel28.PerformLayout()
        Me.Panel29.ResumeLayout(False)
        Me.Panel29.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
