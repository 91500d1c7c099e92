''' <summary>
''' Lets the user edit the word list held in Syllabe.liste_outils through the MotsOutil list box. On
''' load, the box is cleared and refilled from that list. The add and remove buttons change only the
''' box. OK replaces the list's contents with the box's items and then rewrites MotsOutils.txt from
''' the list. Cancel leaves both the list and the file untouched.
''' </summary>
Public Class SetUpMotsOutil

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        'passage de mots_outil vers la classe Syllabe



        Syllabe.liste_outils.Clear()
        ' Items are copied in display order, so the file written next keeps that order and any
        ' duplicates.
        For i As Integer = 0 To MotsOutil.Items.Count - 1
            Dim imot As String = MotsOutil.Items(i)
            Syllabe.liste_outils.Add(imot)
        Next

        ' Must follow the refill, since it writes from the list rather than the box; if writing
        ' fails, only a message is shown and the dialog still returns OK.
        transferListeVersFichier("MotsOutils.txt")
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()

    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub transferListeOutilVersListeBox()
        For i As Integer = 0 To Syllabe.liste_outils.Count - 1
            MotsOutil.Items.Add(Syllabe.liste_outils(i))
        Next

    End Sub

    Private Sub transferListeVersFichier(ByVal fichier As String)
        Try

            ' False overwrites rather than appends, giving one word per line in UTF-8.
            Dim fichier_mots_outils As New IO.StreamWriter(fichier, False, System.Text.Encoding.UTF8)

            For i As Integer = 0 To Syllabe.liste_outils.Count - 1
                fichier_mots_outils.WriteLine(Syllabe.liste_outils(i))
            Next
            fichier_mots_outils.Close()
        Catch ex As Exception
            MsgBox("Une erreur est suvenue lors de l'écritre dans le fichier MotsOutils.txt" & vbNewLine & ex.Message)
        End Try

    End Sub

    Private Sub ButtonSupprimerMot_Click(sender As System.Object, e As System.EventArgs) Handles ButtonSupprimerMot.Click
        MotsOutil.Items.Remove(MotsOutil.SelectedItem)
    End Sub
    Private Sub ButtonAjouterMot_Click(sender As System.Object, e As System.EventArgs) Handles ButtonAjouterMot.Click
        ' The text is added as typed, so empty or repeated entries are kept.
        MotsOutil.Items.Add(TextBoxAjouterMot.Text)

    End Sub

    Private Sub SetUpMotsOutil_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        'pour eviter bug lors des appels creation
        MotsOutil.Items.Clear()
        transferListeOutilVersListeBox()
    End Sub
End Class
