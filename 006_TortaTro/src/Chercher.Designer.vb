<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Chercher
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
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.RBBas = New System.Windows.Forms.RadioButton()
        Me.RBHaut = New System.Windows.Forms.RadioButton()
        Me.chkWord = New System.Windows.Forms.CheckBox()
        Me.chkCase = New System.Windows.Forms.CheckBox()
        Me.txtSearchWord = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.bttnFindNext = New System.Windows.Forms.Button()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.GroupBox2)
        Me.GroupBox1.Controls.Add(Me.chkWord)
        Me.GroupBox1.Controls.Add(Me.chkCase)
        Me.GroupBox1.Location = New System.Drawing.Point(10, 33)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.GroupBox1.Size = New System.Drawing.Size(422, 95)
        Me.GroupBox1.TabIndex = 8
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Options de recherche"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.RBBas)
        Me.GroupBox2.Controls.Add(Me.RBHaut)
        Me.GroupBox2.Location = New System.Drawing.Point(169, 26)
        Me.GroupBox2.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Padding = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.GroupBox2.Size = New System.Drawing.Size(246, 51)
        Me.GroupBox2.TabIndex = 2
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Direction"
        '
        'RBBas
        '
        Me.RBBas.AutoSize = True
        Me.RBBas.Checked = True
        Me.RBBas.Location = New System.Drawing.Point(138, 23)
        Me.RBBas.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.RBBas.Name = "RBBas"
        Me.RBBas.Size = New System.Drawing.Size(91, 20)
        Me.RBBas.TabIndex = 1
        Me.RBBas.TabStop = True
        Me.RBBas.Text = "Vers le bas"
        Me.RBBas.UseVisualStyleBackColor = True
        '
        'RBHaut
        '
        Me.RBHaut.AutoSize = True
        Me.RBHaut.Location = New System.Drawing.Point(15, 23)
        Me.RBHaut.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.RBHaut.Name = "RBHaut"
        Me.RBHaut.Size = New System.Drawing.Size(95, 20)
        Me.RBHaut.TabIndex = 0
        Me.RBHaut.Text = "Vers le haut"
        Me.RBHaut.UseVisualStyleBackColor = True
        '
        'chkWord
        '
        Me.chkWord.AutoSize = True
        Me.chkWord.Location = New System.Drawing.Point(22, 54)
        Me.chkWord.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.chkWord.Name = "chkWord"
        Me.chkWord.Size = New System.Drawing.Size(85, 20)
        Me.chkWord.TabIndex = 1
        Me.chkWord.Text = "Mot entier"
        Me.chkWord.UseVisualStyleBackColor = True
        '
        'chkCase
        '
        Me.chkCase.AutoSize = True
        Me.chkCase.Location = New System.Drawing.Point(24, 26)
        Me.chkCase.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.chkCase.Name = "chkCase"
        Me.chkCase.Size = New System.Drawing.Size(139, 20)
        Me.chkCase.TabIndex = 0
        Me.chkCase.Text = "Respecter la casse"
        Me.chkCase.UseVisualStyleBackColor = True
        '
        'txtSearchWord
        '
        Me.txtSearchWord.Location = New System.Drawing.Point(104, 7)
        Me.txtSearchWord.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.txtSearchWord.Name = "txtSearchWord"
        Me.txtSearchWord.Size = New System.Drawing.Size(328, 22)
        Me.txtSearchWord.TabIndex = 7
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 7)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(60, 16)
        Me.Label1.TabIndex = 6
        Me.Label1.Text = "Chercher"
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 95.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 103.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.OK_Button, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.bttnFindNext, 0, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(226, 133)
        Me.TableLayoutPanel1.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(198, 32)
        Me.TableLayoutPanel1.TabIndex = 11
        '
        'OK_Button
        '
        Me.OK_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.OK_Button.FlatAppearance.BorderSize = 2
        Me.OK_Button.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.OK_Button.Location = New System.Drawing.Point(105, 3)
        Me.OK_Button.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(82, 26)
        Me.OK_Button.TabIndex = 0
        Me.OK_Button.Text = "Fermer"
        '
        'bttnFindNext
        '
        Me.bttnFindNext.FlatAppearance.BorderColor = System.Drawing.Color.Green
        Me.bttnFindNext.FlatAppearance.BorderSize = 2
        Me.bttnFindNext.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bttnFindNext.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bttnFindNext.Location = New System.Drawing.Point(3, 2)
        Me.bttnFindNext.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.bttnFindNext.Name = "bttnFindNext"
        Me.bttnFindNext.Size = New System.Drawing.Size(82, 26)
        Me.bttnFindNext.TabIndex = 2
        Me.bttnFindNext.Text = "Suivant"
        Me.bttnFindNext.UseVisualStyleBackColor = True
        '
        'Chercher
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(437, 177)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.txtSearchWord)
        Me.Controls.Add(Me.Label1)
        Me.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Chercher"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Chercher"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents RBBas As System.Windows.Forms.RadioButton
    Friend WithEvents RBHaut As System.Windows.Forms.RadioButton
    Friend WithEvents chkWord As System.Windows.Forms.CheckBox
    Friend WithEvents chkCase As System.Windows.Forms.CheckBox
    Friend WithEvents txtSearchWord As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents bttnFindNext As System.Windows.Forms.Button

End Class
