<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Son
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Son))
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripButtonDemarer = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButtonArreter = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButtonPause = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButtonResume = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButtonConfigurer = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButtonExporter = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButtonHorizontal = New System.Windows.Forms.ToolStripButton()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Dock = System.Windows.Forms.DockStyle.None
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButtonDemarer, Me.ToolStripButtonArreter, Me.ToolStripSeparator1, Me.ToolStripButtonPause, Me.ToolStripButtonResume, Me.ToolStripSeparator2, Me.ToolStripButtonConfigurer, Me.ToolStripButtonExporter, Me.ToolStripButtonHorizontal})
        Me.ToolStrip1.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.VerticalStackWithOverflow
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(53, 392)
        Me.ToolStrip1.TabIndex = 1
        '
        'ToolStripButtonDemarer
        '
        Me.ToolStripButtonDemarer.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButtonDemarer.Image = CType(resources.GetObject("ToolStripButtonDemarer.Image"), System.Drawing.Image)
        Me.ToolStripButtonDemarer.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButtonDemarer.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonDemarer.Name = "ToolStripButtonDemarer"
        Me.ToolStripButtonDemarer.Size = New System.Drawing.Size(51, 52)
        Me.ToolStripButtonDemarer.Text = "ToolStripButton1"
        Me.ToolStripButtonDemarer.ToolTipText = "Ecouter"
        '
        'ToolStripButtonArreter
        '
        Me.ToolStripButtonArreter.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButtonArreter.Image = CType(resources.GetObject("ToolStripButtonArreter.Image"), System.Drawing.Image)
        Me.ToolStripButtonArreter.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButtonArreter.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonArreter.Name = "ToolStripButtonArreter"
        Me.ToolStripButtonArreter.Size = New System.Drawing.Size(51, 52)
        Me.ToolStripButtonArreter.Text = "ToolStripButton1"
        Me.ToolStripButtonArreter.ToolTipText = "Arrêter"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(51, 6)
        '
        'ToolStripButtonPause
        '
        Me.ToolStripButtonPause.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButtonPause.Image = CType(resources.GetObject("ToolStripButtonPause.Image"), System.Drawing.Image)
        Me.ToolStripButtonPause.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButtonPause.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonPause.Name = "ToolStripButtonPause"
        Me.ToolStripButtonPause.Size = New System.Drawing.Size(51, 52)
        Me.ToolStripButtonPause.Text = "ToolStripButton2"
        Me.ToolStripButtonPause.ToolTipText = "Pause"
        '
        'ToolStripButtonResume
        '
        Me.ToolStripButtonResume.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButtonResume.Image = CType(resources.GetObject("ToolStripButtonResume.Image"), System.Drawing.Image)
        Me.ToolStripButtonResume.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButtonResume.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonResume.Name = "ToolStripButtonResume"
        Me.ToolStripButtonResume.Size = New System.Drawing.Size(51, 52)
        Me.ToolStripButtonResume.Text = "ToolStripButton3"
        Me.ToolStripButtonResume.ToolTipText = "Continuer"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(51, 6)
        '
        'ToolStripButtonConfigurer
        '
        Me.ToolStripButtonConfigurer.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButtonConfigurer.Image = CType(resources.GetObject("ToolStripButtonConfigurer.Image"), System.Drawing.Image)
        Me.ToolStripButtonConfigurer.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButtonConfigurer.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonConfigurer.Name = "ToolStripButtonConfigurer"
        Me.ToolStripButtonConfigurer.Size = New System.Drawing.Size(51, 52)
        Me.ToolStripButtonConfigurer.Text = "ToolStripButton4"
        Me.ToolStripButtonConfigurer.ToolTipText = "Configurer le son"
        '
        'ToolStripButtonExporter
        '
        Me.ToolStripButtonExporter.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButtonExporter.Image = CType(resources.GetObject("ToolStripButtonExporter.Image"), System.Drawing.Image)
        Me.ToolStripButtonExporter.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButtonExporter.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonExporter.Name = "ToolStripButtonExporter"
        Me.ToolStripButtonExporter.Size = New System.Drawing.Size(51, 52)
        Me.ToolStripButtonExporter.Text = "ToolStripButton5"
        Me.ToolStripButtonExporter.ToolTipText = "Exporter"
        '
        'ToolStripButtonHorizontal
        '
        Me.ToolStripButtonHorizontal.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButtonHorizontal.Image = CType(resources.GetObject("ToolStripButtonHorizontal.Image"), System.Drawing.Image)
        Me.ToolStripButtonHorizontal.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButtonHorizontal.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonHorizontal.Name = "ToolStripButtonHorizontal"
        Me.ToolStripButtonHorizontal.Size = New System.Drawing.Size(51, 36)
        Me.ToolStripButtonHorizontal.Text = "Bascule la barre : verticale/horizontale"
        '
        'Son
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(54, 394)
        Me.Controls.Add(Me.ToolStrip1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Son"
        Me.ShowInTaskbar = False
        Me.Text = "Son"
        Me.TopMost = True
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripButtonDemarer As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButtonArreter As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButtonPause As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButtonResume As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButtonConfigurer As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButtonExporter As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButtonHorizontal As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
End Class
