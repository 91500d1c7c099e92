''' <summary>
''' Fills a floating toolbar with up to ten coloured buttons, one for each sound ticked on the
''' phoneme and Phoneme2 forms, and lets a click on any of them paint text in Editeur.RichTextBox1
''' in that button's colour. On load, the first ten ToolStrip1 items are indexed by position and
''' then relabelled and recoloured in a fixed order of sounds, with each ticked sound taking the
''' next free slot. The Son1 to Son10, Muette and Noir click handlers all follow the same steps:
''' copy the button's BackColor into the editor's selection colour, collapse the selection, and give
''' focus back to the editor. A further button flips the palette between a horizontal strip and a
''' vertical column, and entering the form with the pointer gives it focus.
''' </summary>
Public Class PaletteSon
    ''' <summary>
    ''' Runs once when the palette loads, so ticking or unticking boxes on phoneme or Phoneme2
    ''' afterwards changes nothing until the form loads again.
    ''' </summary>
    Private Sub PaletteSon_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' Used twice: first as the 1-based key while indexing the toolbar items, then as the
        ' number of the next free button slot while filling them in.
        Dim MesBoutons As Integer
        ' Maps positions 1, 2, 3, … to toolbar buttons in the order ToolStrip1.Items lists them,
        ' so later steps can address "slot n" by number.
        Dim ItemsToolStrip As IDictionary(Of Integer, ToolStripButton) = New Dictionary(Of Integer, ToolStripButton)
        ' Only a NullReferenceException shows the message and leaves the method. An
        ' InvalidCastException, raised when an item is not a ToolStripButton, ends the loop
        ' silently and keeps whatever buttons were added before it.
        Try
            MesBoutons = 1
            ' The loop variable is typed ToolStripButton, so each item is cast as it is read. This
            ' is where an item of another type throws the InvalidCastException caught below.
            For Each monbouton As ToolStripButton In ToolStrip1.Items
                ItemsToolStrip.Add(MesBoutons, monbouton)
                MesBoutons += 1
            Next
        Catch exep As InvalidCastException
        Catch exep2 As NullReferenceException
            MsgBox("erreur à la création de la palette")
            Exit Sub
        End Try
        ' Restarts the counter at 1 so that the first ticked sound lands on the first button.
        ' Sounds that are not ticked leave no gaps because the counter only moves forward when a
        ' slot is filled.
        MesBoutons = 1
        ' No "< 11" guard is needed here because the counter is still 1 at this point.
        If phoneme.CheckBoxA.Checked = True Then
            ItemsToolStrip(MesBoutons).Text = "[a] a"
            ItemsToolStrip(MesBoutons).BackColor = phoneme.CouleurA.BackColor
            MesBoutons += 1
        End If
        ' The "< 11" guard limits the palette to ten sound slots. For example, if eleven boxes are
        ' ticked, the tenth one fills slot 10 and raises the counter to 11, so the eleventh and
        ' every later sound is skipped. The order of these blocks therefore decides which sounds
        ' win when more than ten are ticked.
        If phoneme.CheckBoxAi.Checked = True And MesBoutons < 11 Then
            ItemsToolStrip(MesBoutons).Text = "[ɛ] è, ê, ai, ei"
            ItemsToolStrip(MesBoutons).BackColor = phoneme.CouleurAI.BackColor
            MesBoutons += 1
        End If
        ' Each block copies both the label and the colour from the matching Couleur control on the
        ' phoneme form, so the palette shows whatever colour the user picked there.
        If phoneme.CheckBoxAn.Checked = True And MesBoutons < 11 Then
            ItemsToolStrip(MesBoutons).Text = "[ã] an/m, en/m"
            ItemsToolStrip(MesBoutons).BackColor = phoneme.CouleurAN.BackColor
            MesBoutons += 1
        End If
        If phoneme.CheckBoxB.Checked = True And MesBoutons < 11 Then
            ItemsToolStrip(MesBoutons).Text = "[b] b"
            ItemsToolStrip(MesBoutons).BackColor = phoneme.CouleurB.BackColor
            MesBoutons += 1
        End If
        If phoneme.CheckBoxCh.Checked = True And MesBoutons < 11 Then
            ItemsToolStrip(MesBoutons).Text = "[ʃ] ch, sh"
            ItemsToolStrip(MesBoutons).BackColor = phoneme.CouleurCH.BackColor
            MesBoutons += 1
        End If
        If phoneme.CheckBoxD.Checked = True And MesBoutons < 11 Then
            ItemsToolStrip(MesBoutons).Text = "[d] d, dd"
            ItemsToolStrip(MesBoutons).BackColor = phoneme.CouleurD.BackColor
            MesBoutons += 1
        End If
        If phoneme.CheckBoxEu.Checked = True And MesBoutons < 11 Then
            ItemsToolStrip(MesBoutons).Text = "[œ] [ø] eu, oeu"
            ' This sound takes its colour from CouleurE, not from a control named after "Eu". Keep
            ' that pairing in mind if the phoneme form changes.
            ItemsToolStrip(MesBoutons).BackColor = phoneme.CouleurE.BackColor
            MesBoutons += 1
        End If
        If phoneme.CheckBoxEz.Checked = True And MesBoutons < 11 Then
            ItemsToolStrip(MesBoutons).Text = "[e] é, et, ez ,er, ai"
            ItemsToolStrip(MesBoutons).BackColor = phoneme.CouleurET.BackColor
            MesBoutons += 1
        End If
        If phoneme.CheckBoxF.Checked = True And MesBoutons < 11 Then
            ItemsToolStrip(MesBoutons).Text = "[f] f,ff,ph"
            ItemsToolStrip(MesBoutons).BackColor = phoneme.CouleurF.BackColor
            MesBoutons += 1
        End If
        If phoneme.CheckBoxG.Checked = True And MesBoutons < 11 Then
            ItemsToolStrip(MesBoutons).Text = "[g] c, g, gu"
            ItemsToolStrip(MesBoutons).BackColor = phoneme.CouleurG.BackColor
            MesBoutons += 1
        End If
        If phoneme.CheckBoxGn.Checked = True And MesBoutons < 11 Then
            ItemsToolStrip(MesBoutons).Text = "[ɲ] gn"
            ItemsToolStrip(MesBoutons).BackColor = phoneme.CouleurGN.BackColor
            MesBoutons += 1
        End If
        If phoneme.CheckBoxI.Checked = True And MesBoutons < 11 Then
            ItemsToolStrip(MesBoutons).Text = "[i] i"
            ItemsToolStrip(MesBoutons).BackColor = phoneme.CouleurI.BackColor
            MesBoutons += 1
        End If
        If phoneme.CheckBoxIen.Checked = True And MesBoutons < 11 Then
            ItemsToolStrip(MesBoutons).Text = "ien"
            ItemsToolStrip(MesBoutons).BackColor = phoneme.CouleurIEN.BackColor
            MesBoutons += 1
        End If
        If phoneme.CheckBoxIl.Checked = True And MesBoutons < 11 Then
            ItemsToolStrip(MesBoutons).Text = "[j] (a/e/eu) il"
            ' The "il" checkbox takes its colour from CouleurAIL.
            ItemsToolStrip(MesBoutons).BackColor = phoneme.CouleurAIL.BackColor
            MesBoutons += 1
        End If
        If phoneme.CheckBoxIn.Checked = True And MesBoutons < 11 Then
            ItemsToolStrip(MesBoutons).Text = "[ɛ̃] in/m, yn/m, ein, ain/m"
            ItemsToolStrip(MesBoutons).BackColor = phoneme.CouleurIN.BackColor
            MesBoutons += 1
        End If
        If phoneme.CheckBoxIng.Checked = True And MesBoutons < 11 Then
            ItemsToolStrip(MesBoutons).Text = "[ŋ] ing"
            ItemsToolStrip(MesBoutons).BackColor = phoneme.CouleurING.BackColor
            MesBoutons += 1
        End If
        If phoneme.CheckBoxIon.Checked = True And MesBoutons < 11 Then
            ItemsToolStrip(MesBoutons).Text = "ion"
            ItemsToolStrip(MesBoutons).BackColor = phoneme.CouleurION.BackColor
            MesBoutons += 1
        End If
        If phoneme.CheckBoxJ.Checked = True And MesBoutons < 11 Then
            ItemsToolStrip(MesBoutons).Text = "[ʒ] j, g, ge"
            ItemsToolStrip(MesBoutons).BackColor = phoneme.CouleurJ.BackColor
            MesBoutons += 1
        End If
        If phoneme.CheckBoxK.Checked = True And MesBoutons < 11 Then
            ItemsToolStrip(MesBoutons).Text = "[k] c, k, q"
            ItemsToolStrip(MesBoutons).BackColor = phoneme.CouleurK.BackColor
            MesBoutons += 1
        End If
        If phoneme.CheckBoxL.Checked = True And MesBoutons < 11 Then
            ItemsToolStrip(MesBoutons).Text = "[l] l, ll"
            ItemsToolStrip(MesBoutons).BackColor = phoneme.CouleurL.BackColor
            MesBoutons += 1
        End If
        If phoneme.CheckBoxM.Checked = True And MesBoutons < 11 Then
            ItemsToolStrip(MesBoutons).Text = "[m] m,mm"
            ItemsToolStrip(MesBoutons).BackColor = phoneme.CouleurM.BackColor
            MesBoutons += 1
        End If
        If phoneme.CheckBoxN.Checked = True And MesBoutons < 11 Then
            ItemsToolStrip(MesBoutons).Text = "[n] n, nn"
            ItemsToolStrip(MesBoutons).BackColor = phoneme.CouleurN.BackColor
            MesBoutons += 1
        End If
        If phoneme.CheckBoxO.Checked = True And MesBoutons < 11 Then
            ItemsToolStrip(MesBoutons).Text = "[o] [ɔ] o, au, eau"
            ItemsToolStrip(MesBoutons).BackColor = phoneme.CouleurO.BackColor
            MesBoutons += 1
        End If
        If phoneme.CheckBoxOi.Checked = True And MesBoutons < 11 Then
            ItemsToolStrip(MesBoutons).Text = "[wa] oi"
            ItemsToolStrip(MesBoutons).BackColor = phoneme.CouleurOI.BackColor
            MesBoutons += 1
        End If
        If phoneme.CheckBoxOin.Checked = True And MesBoutons < 11 Then
            ItemsToolStrip(MesBoutons).Text = "oin, ouin"
            ItemsToolStrip(MesBoutons).BackColor = phoneme.CouleurOIN.BackColor
            MesBoutons += 1
        End If
        If phoneme.CheckBoxOn.Checked = True And MesBoutons < 11 Then
            ItemsToolStrip(MesBoutons).Text = "[ɔ̃] on/m"
            ItemsToolStrip(MesBoutons).BackColor = phoneme.CouleurON.BackColor
            MesBoutons += 1
        End If
        If phoneme.CheckBoxOu.Checked = True And MesBoutons < 11 Then
            ItemsToolStrip(MesBoutons).Text = "[u] ou, ow, oo"
            ItemsToolStrip(MesBoutons).BackColor = phoneme.CouleurOU.BackColor
            MesBoutons += 1
        End If
        If phoneme.CheckBoxP.Checked = True And MesBoutons < 11 Then
            ItemsToolStrip(MesBoutons).Text = "[p] p, pp"
            ItemsToolStrip(MesBoutons).BackColor = phoneme.CouleurP.BackColor
            MesBoutons += 1
        End If
        If phoneme.CheckBoxR.Checked = True And MesBoutons < 11 Then
            ItemsToolStrip(MesBoutons).Text = "[r] r, rr"
            ItemsToolStrip(MesBoutons).BackColor = phoneme.CouleurR.BackColor
            MesBoutons += 1
        End If

        If phoneme.CheckBoxS.Checked = True And MesBoutons < 11 Then
            ItemsToolStrip(MesBoutons).Text = "[s] c, ç, s, ss"
            ItemsToolStrip(MesBoutons).BackColor = phoneme.CouleurS.BackColor
            MesBoutons += 1
        End If
        If phoneme.CheckBoxT.Checked = True And MesBoutons < 11 Then
            ItemsToolStrip(MesBoutons).Text = "[t] t, th, tt"
            ItemsToolStrip(MesBoutons).BackColor = phoneme.CouleurT.BackColor
            MesBoutons += 1
        End If
        If phoneme.CheckBoxU.Checked = True And MesBoutons < 11 Then
            ItemsToolStrip(MesBoutons).Text = "[y] u"
            ItemsToolStrip(MesBoutons).BackColor = phoneme.CouleurU.BackColor
            MesBoutons += 1
        End If
        If phoneme.CheckBoxUn.Checked = True And MesBoutons < 11 Then
            ItemsToolStrip(MesBoutons).Text = "[œ̃] un, um"
            ItemsToolStrip(MesBoutons).BackColor = phoneme.CouleurUN.BackColor
            MesBoutons += 1
        End If
        If phoneme.CheckBoxV.Checked = True And MesBoutons < 11 Then
            ItemsToolStrip(MesBoutons).Text = "[v] v, w"
            ItemsToolStrip(MesBoutons).BackColor = phoneme.CouleurV.BackColor
            MesBoutons += 1
        End If
        If phoneme.CheckBoxZ.Checked = True And MesBoutons < 11 Then
            ItemsToolStrip(MesBoutons).Text = "[z] s, z"
            ItemsToolStrip(MesBoutons).BackColor = phoneme.CouleurZ.BackColor
            MesBoutons += 1
        End If
        ' From here on, the consonant clusters are read from the Phoneme2 form. They share the
        ' same counter, so they only get slots left over after every ticked sound on phoneme has
        ' been placed.
        If Phoneme2.CheckBoxBR.Checked = True And MesBoutons < 11 Then
            ItemsToolStrip(MesBoutons).Text = "br"
            ItemsToolStrip(MesBoutons).BackColor = Phoneme2.CouleurBR.BackColor
            MesBoutons += 1
        End If
        If Phoneme2.CheckBoxCR.Checked = True And MesBoutons < 11 Then
            ItemsToolStrip(MesBoutons).Text = "cr"
            ItemsToolStrip(MesBoutons).BackColor = Phoneme2.CouleurCR.BackColor
            MesBoutons += 1
        End If
        If Phoneme2.CheckBoxDR.Checked = True And MesBoutons < 11 Then
            ItemsToolStrip(MesBoutons).Text = "dr"
            ItemsToolStrip(MesBoutons).BackColor = Phoneme2.CouleurDR.BackColor
            MesBoutons += 1
        End If
        If Phoneme2.CheckBoxFR.Checked = True And MesBoutons < 11 Then
            ItemsToolStrip(MesBoutons).Text = "fr"
            ItemsToolStrip(MesBoutons).BackColor = Phoneme2.CouleurFR.BackColor
            MesBoutons += 1
        End If
        If Phoneme2.CheckBoxGR.Checked = True And MesBoutons < 11 Then
            ItemsToolStrip(MesBoutons).Text = "gr"
            ItemsToolStrip(MesBoutons).BackColor = Phoneme2.CouleurGR.BackColor
            MesBoutons += 1
        End If
        If Phoneme2.CheckBoxPR.Checked = True And MesBoutons < 11 Then
            ItemsToolStrip(MesBoutons).Text = "pr"
            ItemsToolStrip(MesBoutons).BackColor = Phoneme2.CouleurPR.BackColor
            MesBoutons += 1
        End If
        If Phoneme2.CheckBoxTR.Checked = True And MesBoutons < 11 Then
            ItemsToolStrip(MesBoutons).Text = "tr"
            ItemsToolStrip(MesBoutons).BackColor = Phoneme2.CouleurTR.BackColor
            MesBoutons += 1
        End If
        If Phoneme2.CheckBoxVR.Checked = True And MesBoutons < 11 Then
            ItemsToolStrip(MesBoutons).Text = "vr"
            ItemsToolStrip(MesBoutons).BackColor = Phoneme2.CouleurVR.BackColor
            MesBoutons += 1
        End If
        If Phoneme2.CheckBoxBL.Checked = True And MesBoutons < 11 Then
            ItemsToolStrip(MesBoutons).Text = "bl"
            ItemsToolStrip(MesBoutons).BackColor = Phoneme2.CouleurBL.BackColor
            MesBoutons += 1
        End If
        If Phoneme2.CheckBoxCL.Checked = True And MesBoutons < 11 Then
            ItemsToolStrip(MesBoutons).Text = "cl"
            ItemsToolStrip(MesBoutons).BackColor = Phoneme2.CouleurCL.BackColor
            MesBoutons += 1
        End If
        If Phoneme2.CheckBoxFL.Checked = True And MesBoutons < 11 Then
            ItemsToolStrip(MesBoutons).Text = "fl"
            ItemsToolStrip(MesBoutons).BackColor = Phoneme2.CouleurFL.BackColor
            MesBoutons += 1
        End If
        If Phoneme2.CheckBoxGL.Checked = True And MesBoutons < 11 Then
            ItemsToolStrip(MesBoutons).Text = "gl"
            ItemsToolStrip(MesBoutons).BackColor = Phoneme2.CouleurGL.BackColor
            MesBoutons += 1
        End If
        If Phoneme2.CheckBoxPL.Checked = True And MesBoutons < 11 Then
            ItemsToolStrip(MesBoutons).Text = "pl"
            ItemsToolStrip(MesBoutons).BackColor = Phoneme2.CouleurPL.BackColor
            MesBoutons += 1
        End If
        If Phoneme2.CheckBoxTL.Checked = True And MesBoutons < 11 Then
            ItemsToolStrip(MesBoutons).Text = "tl"
            ItemsToolStrip(MesBoutons).BackColor = Phoneme2.CouleurTL.BackColor
            MesBoutons += 1
        End If
        ' Runs after the slot filling, whether or not any slot was filled, and sets the
        ' silent-letter button to the MuettesDefaut colour. Buttons beyond the last filled slot
        ' keep the text and colour they had in the designer.
        Muette.BackColor = MuettesDefaut
    End Sub

    ''' <summary>
    ''' Switches the palette's orientation. The current width of ToolStrip1 decides which layout the
    ''' palette is in right now.
    ''' </summary>
    Private Sub ToolStripButton5_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButton5.Click
        ' A strip wider than 60 pixels is taken to be the horizontal layout, so the palette
        ' switches to a narrow vertical column. Otherwise it goes back to a wide horizontal strip.
        ' For example, at a form width of 358 the strip is wider than 60, so the next click gives
        ' a 65×358 column.
        If ToolStrip1.Width > 60 Then
            Me.Width = 65
            Me.Height = 358
            ' With the overflow layout styles, buttons that do not fit in the new size move into
            ' the toolbar's overflow menu instead of being cut off.
            ToolStrip1.LayoutStyle = ToolStripLayoutStyle.VerticalStackWithOverflow
        Else
            ' 358 by 81 is the same pair of numbers as the vertical layout with width and height
            ' swapped.
            Me.Width = 358
            Me.Height = 81
            ToolStrip1.LayoutStyle = ToolStripLayoutStyle.HorizontalStackWithOverflow
        End If
    End Sub

    ''' <summary>
    ''' Colours the text selected in the editor with this slot's colour. If nothing is selected, the
    ''' colour applies to the text typed next at the caret, which is standard RichTextBox behaviour.
    ''' </summary>
    Private Sub Son1_Click(sender As System.Object, e As System.EventArgs) Handles Son1.Click
        Editeur.RichTextBox1.SelectionColor = Son1.BackColor
        ' Collapses the selection only after the colour has been applied, so the recoloured text
        ' stays coloured but is no longer highlighted. Setting the length to 0 before the colour
        ' would colour nothing that already exists.
        Editeur.RichTextBox1.SelectionLength = 0
        ' Hands keyboard focus back to the editor so the user can keep typing without clicking
        ' into it again.
        Editeur.RichTextBox1.Focus()
    End Sub

    ''' <summary>
    ''' Same three steps as Son1, using Son2's current BackColor. That colour is whatever the load
    ''' step assigned to slot 2.
    ''' </summary>
    Private Sub Son2_Click(sender As System.Object, e As System.EventArgs) Handles Son2.Click
        Editeur.RichTextBox1.SelectionColor = Son2.BackColor
        Editeur.RichTextBox1.SelectionLength = 0
        Editeur.RichTextBox1.Focus()
    End Sub

    ''' <summary>
    ''' Same steps as Son1, with the colour assigned to slot 3 at load time.
    ''' </summary>
    Private Sub Son3_Click(sender As System.Object, e As System.EventArgs) Handles Son3.Click
        Editeur.RichTextBox1.SelectionColor = Son3.BackColor
        Editeur.RichTextBox1.SelectionLength = 0
        Editeur.RichTextBox1.Focus()
    End Sub

    ''' <summary>
    ''' Same steps as Son1, with the colour assigned to slot 4 at load time.
    ''' </summary>
    Private Sub Son4_Click(sender As System.Object, e As System.EventArgs) Handles Son4.Click
        Editeur.RichTextBox1.SelectionColor = Son4.BackColor
        Editeur.RichTextBox1.SelectionLength = 0
        Editeur.RichTextBox1.Focus()
    End Sub

    ''' <summary>
    ''' Same steps as Son1, with the colour assigned to slot 5 at load time.
    ''' </summary>
    Private Sub Son5_Click(sender As System.Object, e As System.EventArgs) Handles Son5.Click
        Editeur.RichTextBox1.SelectionColor = Son5.BackColor
        Editeur.RichTextBox1.SelectionLength = 0
        Editeur.RichTextBox1.Focus()
    End Sub

    ''' <summary>
    ''' Same steps as Son1, with the colour assigned to slot 6 at load time.
    ''' </summary>
    Private Sub Son6_Click(sender As System.Object, e As System.EventArgs) Handles Son6.Click
        Editeur.RichTextBox1.SelectionColor = Son6.BackColor
        Editeur.RichTextBox1.SelectionLength = 0
        Editeur.RichTextBox1.Focus()
    End Sub

    ''' <summary>
    ''' Same steps as Son1, with the colour assigned to slot 7 at load time.
    ''' </summary>
    Private Sub Son7_Click(sender As System.Object, e As System.EventArgs) Handles Son7.Click
        Editeur.RichTextBox1.SelectionColor = Son7.BackColor
        Editeur.RichTextBox1.SelectionLength = 0
        Editeur.RichTextBox1.Focus()
    End Sub

    ''' <summary>
    ''' Same steps as Son1, with the colour assigned to slot 8 at load time.
    ''' </summary>
    Private Sub Son8_Click(sender As System.Object, e As System.EventArgs) Handles Son8.Click
        Editeur.RichTextBox1.SelectionColor = Son8.BackColor
        Editeur.RichTextBox1.SelectionLength = 0
        Editeur.RichTextBox1.Focus()
    End Sub

    ''' <summary>
    ''' Same steps as Son1, with the colour assigned to slot 9 at load time.
    ''' </summary>
    Private Sub Son9_Click(sender As System.Object, e As System.EventArgs) Handles Son9.Click
        Editeur.RichTextBox1.SelectionColor = Son9.BackColor
        Editeur.RichTextBox1.SelectionLength = 0
        Editeur.RichTextBox1.Focus()
    End Sub

    ''' <summary>
    ''' Same steps as Son1, with the colour assigned to slot 10 at load time.
    ''' </summary>
    Private Sub Son10_Click(sender As System.Object, e As System.EventArgs) Handles Son10.Click
        Editeur.RichTextBox1.SelectionColor = Son10.BackColor
        Editeur.RichTextBox1.SelectionLength = 0
        Editeur.RichTextBox1.Focus()
    End Sub

    ''' <summary>
    ''' Paints the selection in the silent-letter colour that the load step set from MuettesDefaut.
    ''' </summary>
    Private Sub Muette_Click(sender As System.Object, e As System.EventArgs) Handles Muette.Click
        Editeur.RichTextBox1.SelectionColor = Muette.BackColor
        Editeur.RichTextBox1.SelectionLength = 0
        Editeur.RichTextBox1.Focus()
    End Sub

    ''' <summary>
    ''' Moves focus to the palette form when the pointer enters it. The click handlers then send
    ''' focus back to the editor after each colour is applied.
    ''' </summary>
    Private Sub PaletteSon_MouseEnter(sender As Object, e As System.EventArgs) Handles MyBase.MouseEnter
        Me.Focus()
    End Sub

    ''' <summary>
    ''' Paints the selection in the Noir button's colour, using the same steps as the sound buttons.
    ''' </summary>
    Private Sub Noir_Click(sender As System.Object, e As System.EventArgs) Handles Noir.Click
        Editeur.RichTextBox1.SelectionColor = Noir.BackColor
        Editeur.RichTextBox1.SelectionLength = 0
        Editeur.RichTextBox1.Focus()
    End Sub

    ''' <summary>
    ''' Handles the same form MouseEnter event as PaletteSon_MouseEnter, so both handlers run on
    ''' each entry and each calls Focus.
    ''' </summary>
    Private Sub Palette_MouseEnter(sender As Object, e As System.EventArgs) Handles Me.MouseEnter
        Me.Focus()
    End Sub
End Class
