<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TroisiemeSuivreS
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(TroisiemeSuivreS))
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.PasseC2 = New System.Windows.Forms.Button
        Me.PasseC1 = New System.Windows.Forms.Button
        Me.presentC = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.imparfait = New System.Windows.Forms.Button
        Me.PlusParfait = New System.Windows.Forms.Button
        Me.Passe = New System.Windows.Forms.Button
        Me.present = New System.Windows.Forms.Button
        Me.Conjugaison = New System.Windows.Forms.RichTextBox
        Me.Verbes = New System.Windows.Forms.ComboBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.radical = New System.Windows.Forms.Label
        Me.participe = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.infinitif = New System.Windows.Forms.Label
        Me.Button1 = New System.Windows.Forms.Button
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.PasseC2)
        Me.GroupBox2.Controls.Add(Me.PasseC1)
        Me.GroupBox2.Controls.Add(Me.presentC)
        Me.GroupBox2.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.GroupBox2.Location = New System.Drawing.Point(657, 118)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(137, 205)
        Me.GroupBox2.TabIndex = 73
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Conditionnel"
        '
        'PasseC2
        '
        Me.PasseC2.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PasseC2.Location = New System.Drawing.Point(11, 121)
        Me.PasseC2.Name = "PasseC2"
        Me.PasseC2.Size = New System.Drawing.Size(115, 36)
        Me.PasseC2.TabIndex = 39
        Me.PasseC2.Text = "Passé 2"
        Me.PasseC2.UseVisualStyleBackColor = True
        '
        'PasseC1
        '
        Me.PasseC1.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PasseC1.Location = New System.Drawing.Point(11, 79)
        Me.PasseC1.Name = "PasseC1"
        Me.PasseC1.Size = New System.Drawing.Size(115, 36)
        Me.PasseC1.TabIndex = 38
        Me.PasseC1.Text = "Passé 1"
        Me.PasseC1.UseVisualStyleBackColor = True
        '
        'presentC
        '
        Me.presentC.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.presentC.Location = New System.Drawing.Point(11, 37)
        Me.presentC.Name = "presentC"
        Me.presentC.Size = New System.Drawing.Size(115, 36)
        Me.presentC.TabIndex = 37
        Me.presentC.Text = "Présent"
        Me.presentC.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.imparfait)
        Me.GroupBox1.Controls.Add(Me.PlusParfait)
        Me.GroupBox1.Controls.Add(Me.Passe)
        Me.GroupBox1.Controls.Add(Me.present)
        Me.GroupBox1.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.ForeColor = System.Drawing.Color.Green
        Me.GroupBox1.Location = New System.Drawing.Point(489, 118)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(173, 205)
        Me.GroupBox1.TabIndex = 72
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Subjonctif"
        '
        'imparfait
        '
        Me.imparfait.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.imparfait.Location = New System.Drawing.Point(7, 79)
        Me.imparfait.Name = "imparfait"
        Me.imparfait.Size = New System.Drawing.Size(155, 36)
        Me.imparfait.TabIndex = 30
        Me.imparfait.Text = "Imparfait"
        Me.imparfait.UseVisualStyleBackColor = True
        '
        'PlusParfait
        '
        Me.PlusParfait.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PlusParfait.Location = New System.Drawing.Point(7, 163)
        Me.PlusParfait.Name = "PlusParfait"
        Me.PlusParfait.Size = New System.Drawing.Size(155, 36)
        Me.PlusParfait.TabIndex = 29
        Me.PlusParfait.Text = "Plus que parfait"
        Me.PlusParfait.UseVisualStyleBackColor = True
        '
        'Passe
        '
        Me.Passe.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Passe.Location = New System.Drawing.Point(7, 121)
        Me.Passe.Name = "Passe"
        Me.Passe.Size = New System.Drawing.Size(155, 36)
        Me.Passe.TabIndex = 27
        Me.Passe.Text = "Passé"
        Me.Passe.UseVisualStyleBackColor = True
        '
        'present
        '
        Me.present.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.present.Location = New System.Drawing.Point(7, 37)
        Me.present.Name = "present"
        Me.present.Size = New System.Drawing.Size(155, 36)
        Me.present.TabIndex = 3
        Me.present.Text = "Présent"
        Me.present.UseVisualStyleBackColor = True
        '
        'Conjugaison
        '
        Me.Conjugaison.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Conjugaison.Location = New System.Drawing.Point(3, 118)
        Me.Conjugaison.Name = "Conjugaison"
        Me.Conjugaison.Size = New System.Drawing.Size(478, 198)
        Me.Conjugaison.TabIndex = 71
        Me.Conjugaison.Text = ""
        '
        'Verbes
        '
        Me.Verbes.BackColor = System.Drawing.SystemColors.Info
        Me.Verbes.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Verbes.FormattingEnabled = True
        Me.Verbes.Items.AddRange(New Object() {"poursuivre", "suivre"})
        Me.Verbes.Location = New System.Drawing.Point(552, 40)
        Me.Verbes.Name = "Verbes"
        Me.Verbes.Size = New System.Drawing.Size(200, 35)
        Me.Verbes.TabIndex = 81
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Arial Narrow", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label4.Location = New System.Drawing.Point(547, 9)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(217, 25)
        Me.Label4.TabIndex = 80
        Me.Label4.Text = "Verbes suivant ce modèle"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Arial Narrow", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label2.Location = New System.Drawing.Point(166, 9)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(71, 25)
        Me.Label2.TabIndex = 79
        Me.Label2.Text = "Radical"
        '
        'radical
        '
        Me.radical.AutoSize = True
        Me.radical.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.radical.Location = New System.Drawing.Point(166, 40)
        Me.radical.Name = "radical"
        Me.radical.Size = New System.Drawing.Size(37, 24)
        Me.radical.TabIndex = 78
        Me.radical.Text = "sui"
        '
        'participe
        '
        Me.participe.AutoSize = True
        Me.participe.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.participe.Location = New System.Drawing.Point(308, 40)
        Me.participe.Name = "participe"
        Me.participe.Size = New System.Drawing.Size(53, 24)
        Me.participe.TabIndex = 77
        Me.participe.Text = "suivi"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Arial Narrow", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label3.Location = New System.Drawing.Point(308, 9)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(134, 25)
        Me.Label3.TabIndex = 76
        Me.Label3.Text = "Participe passé"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label1.Location = New System.Drawing.Point(12, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(64, 24)
        Me.Label1.TabIndex = 75
        Me.Label1.Text = "Verbe"
        '
        'infinitif
        '
        Me.infinitif.AutoSize = True
        Me.infinitif.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.infinitif.Location = New System.Drawing.Point(12, 40)
        Me.infinitif.Name = "infinitif"
        Me.infinitif.Size = New System.Drawing.Size(67, 24)
        Me.infinitif.TabIndex = 74
        Me.infinitif.Text = "suivre"
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.FloralWhite
        Me.Button1.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.Location = New System.Drawing.Point(324, 322)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(157, 37)
        Me.Button1.TabIndex = 130
        Me.Button1.Text = "Fermer le verbe"
        Me.Button1.UseVisualStyleBackColor = False
        '
        'TroisiemeSuivreS
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(797, 371)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Verbes)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.radical)
        Me.Controls.Add(Me.participe)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.infinitif)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Conjugaison)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(415, 5)
        Me.Name = "TroisiemeSuivreS"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Verbes du troisième groupe : Suivre (subjonctif et conditionnel)"
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents PasseC2 As System.Windows.Forms.Button
    Friend WithEvents PasseC1 As System.Windows.Forms.Button
    Friend WithEvents presentC As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents PlusParfait As System.Windows.Forms.Button
    Friend WithEvents Passe As System.Windows.Forms.Button
    Friend WithEvents present As System.Windows.Forms.Button
    Friend WithEvents Conjugaison As System.Windows.Forms.RichTextBox
    Friend WithEvents imparfait As System.Windows.Forms.Button
    Friend WithEvents Verbes As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents radical As System.Windows.Forms.Label
    Friend WithEvents participe As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents infinitif As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
End Class
