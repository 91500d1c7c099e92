<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class EspacementLignes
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
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel
        Me.OK_Button = New System.Windows.Forms.Button
        Me.Cancel_Button = New System.Windows.Forms.Button
        Me.Interligne10 = New System.Windows.Forms.RadioButton
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Interligne40 = New System.Windows.Forms.RadioButton
        Me.Interligne30 = New System.Windows.Forms.RadioButton
        Me.Interligne25 = New System.Windows.Forms.RadioButton
        Me.Interligne20 = New System.Windows.Forms.RadioButton
        Me.Interligne15 = New System.Windows.Forms.RadioButton
        Me.CheckBoxDefaut = New System.Windows.Forms.CheckBox
        Me.TableLayoutPanel1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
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
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(195, 154)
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
        'Interligne10
        '
        Me.Interligne10.AutoSize = True
        Me.Interligne10.Location = New System.Drawing.Point(18, 31)
        Me.Interligne10.Name = "Interligne10"
        Me.Interligne10.Size = New System.Drawing.Size(77, 17)
        Me.Interligne10.TabIndex = 1
        Me.Interligne10.Text = "Interligne 1"
        Me.Interligne10.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Interligne40)
        Me.GroupBox1.Controls.Add(Me.Interligne30)
        Me.GroupBox1.Controls.Add(Me.Interligne25)
        Me.GroupBox1.Controls.Add(Me.Interligne20)
        Me.GroupBox1.Controls.Add(Me.Interligne15)
        Me.GroupBox1.Controls.Add(Me.Interligne10)
        Me.GroupBox1.Location = New System.Drawing.Point(23, 25)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(309, 103)
        Me.GroupBox1.TabIndex = 2
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Espacement des lignes"
        '
        'Interligne40
        '
        Me.Interligne40.AutoSize = True
        Me.Interligne40.Location = New System.Drawing.Point(202, 65)
        Me.Interligne40.Name = "Interligne40"
        Me.Interligne40.Size = New System.Drawing.Size(77, 17)
        Me.Interligne40.TabIndex = 6
        Me.Interligne40.Text = "Interligne 4"
        Me.Interligne40.UseVisualStyleBackColor = True
        '
        'Interligne30
        '
        Me.Interligne30.AutoSize = True
        Me.Interligne30.Location = New System.Drawing.Point(110, 65)
        Me.Interligne30.Name = "Interligne30"
        Me.Interligne30.Size = New System.Drawing.Size(77, 17)
        Me.Interligne30.TabIndex = 5
        Me.Interligne30.Text = "Interligne 3"
        Me.Interligne30.UseVisualStyleBackColor = True
        '
        'Interligne25
        '
        Me.Interligne25.AutoSize = True
        Me.Interligne25.Location = New System.Drawing.Point(18, 65)
        Me.Interligne25.Name = "Interligne25"
        Me.Interligne25.Size = New System.Drawing.Size(86, 17)
        Me.Interligne25.TabIndex = 4
        Me.Interligne25.Text = "Interligne 2.5"
        Me.Interligne25.UseVisualStyleBackColor = True
        '
        'Interligne20
        '
        Me.Interligne20.AutoSize = True
        Me.Interligne20.Location = New System.Drawing.Point(202, 31)
        Me.Interligne20.Name = "Interligne20"
        Me.Interligne20.Size = New System.Drawing.Size(77, 17)
        Me.Interligne20.TabIndex = 3
        Me.Interligne20.Text = "Interligne 2"
        Me.Interligne20.UseVisualStyleBackColor = True
        '
        'Interligne15
        '
        Me.Interligne15.AutoSize = True
        Me.Interligne15.Checked = True
        Me.Interligne15.Location = New System.Drawing.Point(110, 31)
        Me.Interligne15.Name = "Interligne15"
        Me.Interligne15.Size = New System.Drawing.Size(86, 17)
        Me.Interligne15.TabIndex = 2
        Me.Interligne15.TabStop = True
        Me.Interligne15.Text = "Interligne 1.5"
        Me.Interligne15.UseVisualStyleBackColor = True
        '
        'CheckBoxDefaut
        '
        Me.CheckBoxDefaut.AutoSize = True
        Me.CheckBoxDefaut.Location = New System.Drawing.Point(27, 147)
        Me.CheckBoxDefaut.Name = "CheckBoxDefaut"
        Me.CheckBoxDefaut.Size = New System.Drawing.Size(114, 30)
        Me.CheckBoxDefaut.TabIndex = 3
        Me.CheckBoxDefaut.Text = "Conserver comme " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "valeur par défaut"
        Me.CheckBoxDefaut.UseVisualStyleBackColor = True
        '
        'EspacementLignes
        '
        Me.AcceptButton = Me.OK_Button
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(353, 195)
        Me.Controls.Add(Me.CheckBoxDefaut)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "EspacementLignes"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Espacement lignes"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents Interligne10 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Interligne15 As System.Windows.Forms.RadioButton
    Friend WithEvents Interligne40 As System.Windows.Forms.RadioButton
    Friend WithEvents Interligne30 As System.Windows.Forms.RadioButton
    Friend WithEvents Interligne25 As System.Windows.Forms.RadioButton
    Friend WithEvents Interligne20 As System.Windows.Forms.RadioButton
    Friend WithEvents CheckBoxDefaut As System.Windows.Forms.CheckBox

End Class
