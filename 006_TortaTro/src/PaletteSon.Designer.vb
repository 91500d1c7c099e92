<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PaletteSon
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PaletteSon))
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.Son1 = New System.Windows.Forms.ToolStripButton()
        Me.Son2 = New System.Windows.Forms.ToolStripButton()
        Me.Son3 = New System.Windows.Forms.ToolStripButton()
        Me.Son4 = New System.Windows.Forms.ToolStripButton()
        Me.Son5 = New System.Windows.Forms.ToolStripButton()
        Me.Son6 = New System.Windows.Forms.ToolStripButton()
        Me.Son7 = New System.Windows.Forms.ToolStripButton()
        Me.Son8 = New System.Windows.Forms.ToolStripButton()
        Me.Son9 = New System.Windows.Forms.ToolStripButton()
        Me.Son10 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.Muette = New System.Windows.Forms.ToolStripButton()
        Me.Noir = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton5 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Son1, Me.Son2, Me.Son3, Me.Son4, Me.Son5, Me.Son6, Me.Son7, Me.Son8, Me.Son9, Me.Son10, Me.ToolStripSeparator1, Me.Muette, Me.Noir, Me.ToolStripButton5})
        Me.ToolStrip1.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.VerticalStackWithOverflow
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(49, 339)
        Me.ToolStrip1.TabIndex = 0
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'Son1
        '
        Me.Son1.BackColor = System.Drawing.Color.White
        Me.Son1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.Son1.Image = Global.TortaTro.My.Resources.Resources.pipette2
        Me.Son1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Son1.Margin = New System.Windows.Forms.Padding(2)
        Me.Son1.Name = "Son1"
        Me.Son1.Size = New System.Drawing.Size(43, 20)
        '
        'Son2
        '
        Me.Son2.BackColor = System.Drawing.Color.White
        Me.Son2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.Son2.Image = Global.TortaTro.My.Resources.Resources.pipette2
        Me.Son2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Son2.Margin = New System.Windows.Forms.Padding(2)
        Me.Son2.Name = "Son2"
        Me.Son2.Size = New System.Drawing.Size(43, 20)
        '
        'Son3
        '
        Me.Son3.BackColor = System.Drawing.Color.White
        Me.Son3.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.Son3.Image = Global.TortaTro.My.Resources.Resources.pipette2
        Me.Son3.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Son3.Name = "Son3"
        Me.Son3.Size = New System.Drawing.Size(47, 20)
        '
        'Son4
        '
        Me.Son4.BackColor = System.Drawing.Color.White
        Me.Son4.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.Son4.Image = Global.TortaTro.My.Resources.Resources.pipette2
        Me.Son4.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Son4.Name = "Son4"
        Me.Son4.Size = New System.Drawing.Size(47, 20)
        '
        'Son5
        '
        Me.Son5.BackColor = System.Drawing.Color.White
        Me.Son5.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.Son5.Image = Global.TortaTro.My.Resources.Resources.pipette2
        Me.Son5.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Son5.Name = "Son5"
        Me.Son5.Size = New System.Drawing.Size(47, 20)
        '
        'Son6
        '
        Me.Son6.BackColor = System.Drawing.Color.White
        Me.Son6.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.Son6.Image = Global.TortaTro.My.Resources.Resources.pipette2
        Me.Son6.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Son6.Name = "Son6"
        Me.Son6.Size = New System.Drawing.Size(47, 20)
        Me.Son6.Text = "ToolStripButton4"
        '
        'Son7
        '
        Me.Son7.BackColor = System.Drawing.Color.White
        Me.Son7.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.Son7.Image = Global.TortaTro.My.Resources.Resources.pipette2
        Me.Son7.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Son7.Name = "Son7"
        Me.Son7.Size = New System.Drawing.Size(47, 20)
        '
        'Son8
        '
        Me.Son8.BackColor = System.Drawing.Color.White
        Me.Son8.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.Son8.Image = Global.TortaTro.My.Resources.Resources.pipette2
        Me.Son8.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Son8.Name = "Son8"
        Me.Son8.Size = New System.Drawing.Size(47, 20)
        '
        'Son9
        '
        Me.Son9.BackColor = System.Drawing.Color.White
        Me.Son9.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.Son9.Image = Global.TortaTro.My.Resources.Resources.pipette2
        Me.Son9.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Son9.Name = "Son9"
        Me.Son9.Size = New System.Drawing.Size(47, 20)
        Me.Son9.Text = "ToolStripButton8"
        '
        'Son10
        '
        Me.Son10.BackColor = System.Drawing.Color.White
        Me.Son10.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.Son10.Image = Global.TortaTro.My.Resources.Resources.pipette2
        Me.Son10.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Son10.Name = "Son10"
        Me.Son10.Size = New System.Drawing.Size(47, 20)
        Me.Son10.Text = "ToolStripButton9"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(47, 6)
        '
        'Muette
        '
        Me.Muette.BackColor = System.Drawing.Color.Silver
        Me.Muette.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.Muette.Image = CType(resources.GetObject("Muette.Image"), System.Drawing.Image)
        Me.Muette.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Muette.Margin = New System.Windows.Forms.Padding(2, 1, 2, 2)
        Me.Muette.Name = "Muette"
        Me.Muette.Size = New System.Drawing.Size(43, 20)
        Me.Muette.Text = "Lettres muettes"
        '
        'Noir
        '
        Me.Noir.BackColor = System.Drawing.Color.Black
        Me.Noir.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.Noir.Image = CType(resources.GetObject("Noir.Image"), System.Drawing.Image)
        Me.Noir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Noir.Margin = New System.Windows.Forms.Padding(2)
        Me.Noir.Name = "Noir"
        Me.Noir.Size = New System.Drawing.Size(43, 20)
        Me.Noir.Text = "Noir"
        '
        'ToolStripButton5
        '
        Me.ToolStripButton5.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton5.Image = CType(resources.GetObject("ToolStripButton5.Image"), System.Drawing.Image)
        Me.ToolStripButton5.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton5.Margin = New System.Windows.Forms.Padding(2)
        Me.ToolStripButton5.Name = "ToolStripButton5"
        Me.ToolStripButton5.Size = New System.Drawing.Size(43, 20)
        Me.ToolStripButton5.Text = "Basculer"
        '
        'PaletteSon
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(49, 320)
        Me.Controls.Add(Me.ToolStrip1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "PaletteSon"
        Me.TopMost = True
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents Son1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents Son2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Muette As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton5 As System.Windows.Forms.ToolStripButton
    Friend WithEvents Noir As System.Windows.Forms.ToolStripButton
    Friend WithEvents Son3 As System.Windows.Forms.ToolStripButton
    Friend WithEvents Son4 As System.Windows.Forms.ToolStripButton
    Friend WithEvents Son5 As System.Windows.Forms.ToolStripButton
    Friend WithEvents Son6 As System.Windows.Forms.ToolStripButton
    Friend WithEvents Son7 As System.Windows.Forms.ToolStripButton
    Friend WithEvents Son8 As System.Windows.Forms.ToolStripButton
    Friend WithEvents Son9 As System.Windows.Forms.ToolStripButton
    Friend WithEvents Son10 As System.Windows.Forms.ToolStripButton
End Class
