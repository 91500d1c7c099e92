<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PremierGroupeEterS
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PremierGroupeEterS))
        Me.Verbes = New System.Windows.Forms.ComboBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.participe = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.radical = New System.Windows.Forms.Label
        Me.infinitif = New System.Windows.Forms.Label
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.PasseC2 = New System.Windows.Forms.Button
        Me.PasseC1 = New System.Windows.Forms.Button
        Me.presentC = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.PlusParfait = New System.Windows.Forms.Button
        Me.Passe = New System.Windows.Forms.Button
        Me.imparfait = New System.Windows.Forms.Button
        Me.present = New System.Windows.Forms.Button
        Me.Conjugaison = New System.Windows.Forms.RichTextBox
        Me.Button1 = New System.Windows.Forms.Button
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Verbes
        '
        Me.Verbes.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.Verbes.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.Verbes.BackColor = System.Drawing.SystemColors.Info
        Me.Verbes.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Verbes.FormattingEnabled = True
        Me.Verbes.Items.AddRange(New Object() {"becqueter", "béqueter", "breveter", "briqueter", "cacheter   ", "caqueter ", "cliqueter   ", "colleter  ", "décacheter ", "déchiqueter", "décolleter", "étiqueter ", "empaqueter ", "feuilleter", "jeter", "pailleter", "pelleter ", "projeter ", "rejeter", "riveter", "voleter"})
        Me.Verbes.Location = New System.Drawing.Point(537, 55)
        Me.Verbes.Name = "Verbes"
        Me.Verbes.Size = New System.Drawing.Size(200, 35)
        Me.Verbes.TabIndex = 66
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Arial Narrow", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label4.Location = New System.Drawing.Point(548, 23)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(189, 25)
        Me.Label4.TabIndex = 65
        Me.Label4.Text = "Autres verbes en -eter"
        '
        'participe
        '
        Me.participe.AutoSize = True
        Me.participe.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.participe.Location = New System.Drawing.Point(320, 55)
        Me.participe.Name = "participe"
        Me.participe.Size = New System.Drawing.Size(44, 24)
        Me.participe.TabIndex = 64
        Me.participe.Text = "jeté"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Arial Narrow", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label3.Location = New System.Drawing.Point(320, 23)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(134, 25)
        Me.Label3.TabIndex = 63
        Me.Label3.Text = "Participe passé"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Arial Narrow", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label2.Location = New System.Drawing.Point(178, 23)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(71, 25)
        Me.Label2.TabIndex = 62
        Me.Label2.Text = "Radical"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label1.Location = New System.Drawing.Point(24, 23)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(64, 24)
        Me.Label1.TabIndex = 61
        Me.Label1.Text = "Verbe"
        '
        'radical
        '
        Me.radical.AutoSize = True
        Me.radical.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.radical.Location = New System.Drawing.Point(178, 55)
        Me.radical.Name = "radical"
        Me.radical.Size = New System.Drawing.Size(32, 24)
        Me.radical.TabIndex = 60
        Me.radical.Text = "jet"
        '
        'infinitif
        '
        Me.infinitif.AutoSize = True
        Me.infinitif.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.infinitif.Location = New System.Drawing.Point(24, 55)
        Me.infinitif.Name = "infinitif"
        Me.infinitif.Size = New System.Drawing.Size(51, 24)
        Me.infinitif.TabIndex = 59
        Me.infinitif.Text = "jeter"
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
        Me.GroupBox2.Size = New System.Drawing.Size(137, 207)
        Me.GroupBox2.TabIndex = 77
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Conditionnel"
        '
        'PasseC2
        '
        Me.PasseC2.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PasseC2.Location = New System.Drawing.Point(11, 122)
        Me.PasseC2.Name = "PasseC2"
        Me.PasseC2.Size = New System.Drawing.Size(115, 36)
        Me.PasseC2.TabIndex = 39
        Me.PasseC2.Text = "Passé 2"
        Me.PasseC2.UseVisualStyleBackColor = True
        '
        'PasseC1
        '
        Me.PasseC1.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PasseC1.Location = New System.Drawing.Point(11, 80)
        Me.PasseC1.Name = "PasseC1"
        Me.PasseC1.Size = New System.Drawing.Size(115, 36)
        Me.PasseC1.TabIndex = 38
        Me.PasseC1.Text = "Passé 1"
        Me.PasseC1.UseVisualStyleBackColor = True
        '
        'presentC
        '
        Me.presentC.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.presentC.Location = New System.Drawing.Point(11, 38)
        Me.presentC.Name = "presentC"
        Me.presentC.Size = New System.Drawing.Size(115, 36)
        Me.presentC.TabIndex = 37
        Me.presentC.Text = "Présent"
        Me.presentC.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.PlusParfait)
        Me.GroupBox1.Controls.Add(Me.Passe)
        Me.GroupBox1.Controls.Add(Me.imparfait)
        Me.GroupBox1.Controls.Add(Me.present)
        Me.GroupBox1.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.ForeColor = System.Drawing.Color.Green
        Me.GroupBox1.Location = New System.Drawing.Point(489, 118)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(173, 207)
        Me.GroupBox1.TabIndex = 76
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Subjonctif"
        '
        'PlusParfait
        '
        Me.PlusParfait.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PlusParfait.Location = New System.Drawing.Point(6, 164)
        Me.PlusParfait.Name = "PlusParfait"
        Me.PlusParfait.Size = New System.Drawing.Size(155, 36)
        Me.PlusParfait.TabIndex = 29
        Me.PlusParfait.Text = "Plus que parfait"
        Me.PlusParfait.UseVisualStyleBackColor = True
        '
        'Passe
        '
        Me.Passe.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Passe.Location = New System.Drawing.Point(7, 122)
        Me.Passe.Name = "Passe"
        Me.Passe.Size = New System.Drawing.Size(155, 36)
        Me.Passe.TabIndex = 27
        Me.Passe.Text = "Passé"
        Me.Passe.UseVisualStyleBackColor = True
        '
        'imparfait
        '
        Me.imparfait.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.imparfait.Location = New System.Drawing.Point(6, 80)
        Me.imparfait.Name = "imparfait"
        Me.imparfait.Size = New System.Drawing.Size(155, 36)
        Me.imparfait.TabIndex = 7
        Me.imparfait.Text = "Imparfait"
        Me.imparfait.UseVisualStyleBackColor = True
        '
        'present
        '
        Me.present.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.present.Location = New System.Drawing.Point(7, 38)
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
        Me.Conjugaison.TabIndex = 75
        Me.Conjugaison.Text = ""
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.FloralWhite
        Me.Button1.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.Location = New System.Drawing.Point(324, 322)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(157, 37)
        Me.Button1.TabIndex = 132
        Me.Button1.Text = "Fermer le verbe"
        Me.Button1.UseVisualStyleBackColor = False
        '
        'PremierGroupeEterS
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(797, 371)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Conjugaison)
        Me.Controls.Add(Me.Verbes)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.participe)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.radical)
        Me.Controls.Add(Me.infinitif)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(415, 5)
        Me.Name = "PremierGroupeEterS"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Verbes du premier groupe en eter qui doublent le t : subjonctif et conditionnel"
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Verbes As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents participe As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents radical As System.Windows.Forms.Label
    Friend WithEvents infinitif As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents PasseC2 As System.Windows.Forms.Button
    Friend WithEvents PasseC1 As System.Windows.Forms.Button
    Friend WithEvents presentC As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents PlusParfait As System.Windows.Forms.Button
    Friend WithEvents Passe As System.Windows.Forms.Button
    Friend WithEvents imparfait As System.Windows.Forms.Button
    Friend WithEvents present As System.Windows.Forms.Button
    Friend WithEvents Conjugaison As System.Windows.Forms.RichTextBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
End Class
