<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PremierGroupeAutres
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
        Me.BoutonAvancer = New System.Windows.Forms.Button()
        Me.BoutonManger = New System.Windows.Forms.Button()
        Me.BoutonNettoyer = New System.Windows.Forms.Button()
        Me.BoutonLever = New System.Windows.Forms.Button()
        Me.BoutonCeder = New System.Windows.Forms.Button()
        Me.BoutonAppeler = New System.Windows.Forms.Button()
        Me.BoutonGeler = New System.Windows.Forms.Button()
        Me.BoutonJeter = New System.Windows.Forms.Button()
        Me.BoutonAcheter = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'BoutonAvancer
        '
        Me.BoutonAvancer.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BoutonAvancer.Location = New System.Drawing.Point(12, 12)
        Me.BoutonAvancer.Name = "BoutonAvancer"
        Me.BoutonAvancer.Size = New System.Drawing.Size(130, 30)
        Me.BoutonAvancer.TabIndex = 0
        Me.BoutonAvancer.Text = "avancer"
        Me.BoutonAvancer.UseVisualStyleBackColor = True
        '
        'BoutonManger
        '
        Me.BoutonManger.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BoutonManger.Location = New System.Drawing.Point(12, 48)
        Me.BoutonManger.Name = "BoutonManger"
        Me.BoutonManger.Size = New System.Drawing.Size(130, 30)
        Me.BoutonManger.TabIndex = 1
        Me.BoutonManger.Text = "manger"
        Me.BoutonManger.UseVisualStyleBackColor = True
        '
        'BoutonNettoyer
        '
        Me.BoutonNettoyer.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BoutonNettoyer.Location = New System.Drawing.Point(12, 84)
        Me.BoutonNettoyer.Name = "BoutonNettoyer"
        Me.BoutonNettoyer.Size = New System.Drawing.Size(130, 30)
        Me.BoutonNettoyer.TabIndex = 2
        Me.BoutonNettoyer.Text = "nettoyer"
        Me.BoutonNettoyer.UseVisualStyleBackColor = True
        '
        'BoutonLever
        '
        Me.BoutonLever.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BoutonLever.Location = New System.Drawing.Point(150, 12)
        Me.BoutonLever.Name = "BoutonLever"
        Me.BoutonLever.Size = New System.Drawing.Size(130, 30)
        Me.BoutonLever.TabIndex = 3
        Me.BoutonLever.Text = "lever"
        Me.BoutonLever.UseVisualStyleBackColor = True
        '
        'BoutonCeder
        '
        Me.BoutonCeder.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BoutonCeder.Location = New System.Drawing.Point(150, 48)
        Me.BoutonCeder.Name = "BoutonCeder"
        Me.BoutonCeder.Size = New System.Drawing.Size(130, 30)
        Me.BoutonCeder.TabIndex = 4
        Me.BoutonCeder.Text = "céder"
        Me.BoutonCeder.UseVisualStyleBackColor = True
        '
        'BoutonAppeler
        '
        Me.BoutonAppeler.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BoutonAppeler.Location = New System.Drawing.Point(150, 84)
        Me.BoutonAppeler.Name = "BoutonAppeler"
        Me.BoutonAppeler.Size = New System.Drawing.Size(130, 30)
        Me.BoutonAppeler.TabIndex = 5
        Me.BoutonAppeler.Text = "appeler"
        Me.BoutonAppeler.UseVisualStyleBackColor = True
        '
        'BoutonGeler
        '
        Me.BoutonGeler.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BoutonGeler.Location = New System.Drawing.Point(288, 12)
        Me.BoutonGeler.Name = "BoutonGeler"
        Me.BoutonGeler.Size = New System.Drawing.Size(130, 30)
        Me.BoutonGeler.TabIndex = 6
        Me.BoutonGeler.Text = "geler"
        Me.BoutonGeler.UseVisualStyleBackColor = True
        '
        'BoutonJeter
        '
        Me.BoutonJeter.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BoutonJeter.Location = New System.Drawing.Point(288, 48)
        Me.BoutonJeter.Name = "BoutonJeter"
        Me.BoutonJeter.Size = New System.Drawing.Size(130, 30)
        Me.BoutonJeter.TabIndex = 7
        Me.BoutonJeter.Text = "jeter"
        Me.BoutonJeter.UseVisualStyleBackColor = True
        '
        'BoutonAcheter
        '
        Me.BoutonAcheter.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BoutonAcheter.Location = New System.Drawing.Point(288, 84)
        Me.BoutonAcheter.Name = "BoutonAcheter"
        Me.BoutonAcheter.Size = New System.Drawing.Size(130, 30)
        Me.BoutonAcheter.TabIndex = 8
        Me.BoutonAcheter.Text = "acheter"
        Me.BoutonAcheter.UseVisualStyleBackColor = True
        '
        'PremierGroupeAutres
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(430, 126)
        Me.Controls.Add(Me.BoutonAcheter)
        Me.Controls.Add(Me.BoutonJeter)
        Me.Controls.Add(Me.BoutonGeler)
        Me.Controls.Add(Me.BoutonAppeler)
        Me.Controls.Add(Me.BoutonCeder)
        Me.Controls.Add(Me.BoutonLever)
        Me.Controls.Add(Me.BoutonNettoyer)
        Me.Controls.Add(Me.BoutonManger)
        Me.Controls.Add(Me.BoutonAvancer)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "PremierGroupeAutres"
        Me.Text = "Verbes particuliers du premier groupe"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents BoutonAvancer As System.Windows.Forms.Button
    Friend WithEvents BoutonManger As System.Windows.Forms.Button
    Friend WithEvents BoutonNettoyer As System.Windows.Forms.Button
    Friend WithEvents BoutonLever As System.Windows.Forms.Button
    Friend WithEvents BoutonCeder As System.Windows.Forms.Button
    Friend WithEvents BoutonAppeler As System.Windows.Forms.Button
    Friend WithEvents BoutonGeler As System.Windows.Forms.Button
    Friend WithEvents BoutonJeter As System.Windows.Forms.Button
    Friend WithEvents BoutonAcheter As System.Windows.Forms.Button

End Class
