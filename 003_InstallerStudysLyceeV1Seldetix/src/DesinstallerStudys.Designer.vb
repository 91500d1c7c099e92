<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DesinstallerStudys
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DesinstallerStudys))
        Me.Version = New System.Windows.Forms.GroupBox()
        Me.Aide1 = New System.Windows.Forms.Button()
        Me.Word2013 = New System.Windows.Forms.RadioButton()
        Me.Word2010 = New System.Windows.Forms.RadioButton()
        Me.Word2007 = New System.Windows.Forms.RadioButton()
        Me.Fermer = New System.Windows.Forms.Button()
        Me.Installer = New System.Windows.Forms.Button()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Version.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Version
        '
        Me.Version.Controls.Add(Me.Aide1)
        Me.Version.Controls.Add(Me.Word2013)
        Me.Version.Controls.Add(Me.Word2010)
        Me.Version.Controls.Add(Me.Word2007)
        Me.Version.Location = New System.Drawing.Point(12, 12)
        Me.Version.Name = "Version"
        Me.Version.Size = New System.Drawing.Size(448, 70)
        Me.Version.TabIndex = 2
        Me.Version.TabStop = False
        Me.Version.Text = "Votre version Word"
        '
        'Aide1
        '
        Me.Aide1.Image = CType(resources.GetObject("Aide1.Image"), System.Drawing.Image)
        Me.Aide1.Location = New System.Drawing.Point(385, 11)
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
        'Fermer
        '
        Me.Fermer.Location = New System.Drawing.Point(247, 97)
        Me.Fermer.Name = "Fermer"
        Me.Fermer.Size = New System.Drawing.Size(100, 32)
        Me.Fermer.TabIndex = 9
        Me.Fermer.Text = "Fermer"
        Me.Fermer.UseVisualStyleBackColor = True
        '
        'Installer
        '
        Me.Installer.Location = New System.Drawing.Point(97, 97)
        Me.Installer.Name = "Installer"
        Me.Installer.Size = New System.Drawing.Size(93, 32)
        Me.Installer.TabIndex = 8
        Me.Installer.Text = "Désinstaller"
        Me.Installer.UseVisualStyleBackColor = True
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resources.bug_48
        Me.PictureBox1.Location = New System.Drawing.Point(397, 97)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(52, 55)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 11
        Me.PictureBox1.TabStop = False
        '
        'DesinstallerStudys
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(471, 166)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.Fermer)
        Me.Controls.Add(Me.Installer)
        Me.Controls.Add(Me.Version)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "DesinstallerStudys"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Désinstaller Studys"
        Me.Version.ResumeLayout(False)
        Me.Version.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Version As System.Windows.Forms.GroupBox
    Friend WithEvents Aide1 As Button
    Friend WithEvents Word2013 As RadioButton
    Friend WithEvents Word2010 As RadioButton
    Friend WithEvents Word2007 As RadioButton
    Friend WithEvents Fermer As Button
    Friend WithEvents Installer As Button
    Friend WithEvents PictureBox1 As PictureBox
End Class
