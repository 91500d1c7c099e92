''' <summary>
''' A floating palette whose colour buttons apply their own background colour to the current
''' selection in the editor's rich text box. On load, three of the buttons take default colours held
''' outside this class. Each colour click colours the selection, collapses it and returns focus to
''' the editor. Another button toggles the palette between vertical and horizontal layouts.
''' </summary>
Public Class Palette

    Private Sub Palette_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'gestion de la couleur des boutons de la palette
        Syllabe1.BackColor = Syllabe1Defaut
        Syllabe2.BackColor = Syllabe2Defaut
        Muette.BackColor = MuettesDefaut
    End Sub

    Private Sub ToolStripButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click
        ' A toolstrip wider than 60 is taken to be horizontal, so a 200-wide palette becomes a 65
        ' by 203 vertical strip, and a narrow one goes back to 200 by 81.
        If ToolStrip1.Width > 60 Then
            Me.Width = 65 : Me.Height = 203 : ToolStrip1.LayoutStyle = ToolStripLayoutStyle.VerticalStackWithOverflow
        Else
            Me.Width = 200 : Me.Height = 81 : ToolStrip1.LayoutStyle = ToolStripLayoutStyle.HorizontalStackWithOverflow
        End If

    End Sub

    Private Sub Syllabe1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Syllabe1.Click
        Editeur.RichTextBox1.SelectionColor = Syllabe1.BackColor
        ' Collapsing the selection after colouring it leaves only a caret, so the colour is not
        ' applied to that text twice.
        Editeur.RichTextBox1.SelectionLength = 0
        Editeur.RichTextBox1.Focus()
    End Sub

    Private Sub Syllabe2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Syllabe2.Click
        Editeur.RichTextBox1.SelectionColor = Syllabe2.BackColor
        Editeur.RichTextBox1.SelectionLength = 0
        Editeur.RichTextBox1.Focus()
    End Sub

    Private Sub Muette_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Muette.Click
        Editeur.RichTextBox1.SelectionColor = Muette.BackColor
        Editeur.RichTextBox1.SelectionLength = 0
        Editeur.RichTextBox1.Focus()
    End Sub

    Private Sub Palette_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.MouseEnter
        Me.Focus()
    End Sub

    ''' <summary>
    ''' Unlike the other three colour buttons, this one is not given a colour at load.
    ''' </summary>
    Private Sub Noir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Noir.Click
        Editeur.RichTextBox1.SelectionColor = Noir.BackColor
        Editeur.RichTextBox1.SelectionLength = 0
        Editeur.RichTextBox1.Focus()
    End Sub
End Class
