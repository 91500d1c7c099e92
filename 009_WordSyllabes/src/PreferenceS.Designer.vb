<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class PreferenceS
    Inherits System.Windows.Forms.Form

    'Form remplace la méthode Dispose pour nettoyer la liste des composants.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.CouleurSyllabe1 = New System.Windows.Forms.Button()
        Me.CouleurSyllabe2 = New System.Windows.Forms.Button()
        Me.CouleurMuettes = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.OK = New System.Windows.Forms.Button()
        Me.Cancel = New System.Windows.Forms.Button()
        Me.ParametreDefaut = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'CouleurSyllabe1
        '
        Me.CouleurSyllabe1.Location = New System.Drawing.Point(42, 71)
        Me.CouleurSyllabe1.Name = "CouleurSyllabe1"
        Me.CouleurSyllabe1.Size = New System.Drawing.Size(44, 44)
        Me.CouleurSyllabe1.TabIndex = 0
        Me.CouleurSyllabe1.UseVisualStyleBackColor = True
        '
        'CouleurSyllabe2
        '
        Me.CouleurSyllabe2.Location = New System.Drawing.Point(110, 71)
        Me.CouleurSyllabe2.Name = "CouleurSyllabe2"
        Me.CouleurSyllabe2.Size = New System.Drawing.Size(44, 44)
        Me.CouleurSyllabe2.TabIndex = 1
        Me.CouleurSyllabe2.UseVisualStyleBackColor = True
        '
        'CouleurMuettes
        '
        Me.CouleurMuettes.Location = New System.Drawing.Point(201, 71)
        Me.CouleurMuettes.Name = "CouleurMuettes"
        Me.CouleurMuettes.Size = New System.Drawing.Size(44, 44)
        Me.CouleurMuettes.TabIndex = 2
        Me.CouleurMuettes.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(86, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(145, 20)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Choisir les couleurs"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(62, 39)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(68, 20)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Syllabes"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(168, 39)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(121, 20)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "Lettres muettes"
        '
        'OK
        '
        Me.OK.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OK.Location = New System.Drawing.Point(131, 193)
        Me.OK.Name = "OK"
        Me.OK.Size = New System.Drawing.Size(64, 30)
        Me.OK.TabIndex = 6
        Me.OK.Text = "OK"
        Me.OK.UseVisualStyleBackColor = True
        '
        'Cancel
        '
        Me.Cancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cancel.Location = New System.Drawing.Point(201, 193)
        Me.Cancel.Name = "Cancel"
        Me.Cancel.Size = New System.Drawing.Size(72, 30)
        Me.Cancel.TabIndex = 7
        Me.Cancel.Text = "Annuler"
        Me.Cancel.UseVisualStyleBackColor = True
        '
        'ParametreDefaut
        '
        Me.ParametreDefaut.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ParametreDefaut.Location = New System.Drawing.Point(24, 136)
        Me.ParametreDefaut.Name = "ParametreDefaut"
        Me.ParametreDefaut.Size = New System.Drawing.Size(249, 33)
        Me.ParametreDefaut.TabIndex = 8
        Me.ParametreDefaut.Text = "Rétablir les couleurs par défaut"
        Me.ParametreDefaut.UseVisualStyleBackColor = True
        '
        'PreferenceS
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.ClientSize = New System.Drawing.Size(312, 237)
        Me.ControlBox = False
        Me.Controls.Add(Me.ParametreDefaut)
        Me.Controls.Add(Me.Cancel)
        Me.Controls.Add(Me.OK)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.CouleurMuettes)
        Me.Controls.Add(Me.CouleurSyllabe2)
        Me.Controls.Add(Me.CouleurSyllabe1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "PreferenceS"
        Me.Text = "Preferences Syllabes"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents CouleurSyllabe1 As Button
    Friend WithEvents CouleurSyllabe2 As Button
    Friend WithEvents CouleurMuettes As Button
    Friend WithEvents Label1 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents OK As Button
    Friend WithEvents Cancel As Button
    Friend WithEvents ParametreDefaut As Button
End Class
