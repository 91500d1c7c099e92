<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class phoneme
    Inherits System.Windows.Forms.Form

    Private components As System.ComponentModel.IContainer

    Public Sub New()
        InitializeComponent()
    End Sub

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
    Friend WithEvents TableLayoutPanel1 As TableLayoutPanel
    Friend WithEvents OK_Button As Button
    Friend WithEvents Cancel_Button As Button
    Friend WithEvents CheckBoxAn As CheckBox
    Friend WithEvents CheckBoxOn As CheckBox
    Friend WithEvents CheckBoxIn As CheckBox
    Friend WithEvents CheckBoxUn As CheckBox
    Friend WithEvents CheckBoxOu As CheckBox
    Friend WithEvents CheckBoxOi As CheckBox
    Friend WithEvents Panel1 As Panel
    Friend WithEvents Panel2 As Panel
    Friend WithEvents CheckBoxO As CheckBox
    Friend WithEvents Panel3 As Panel
    Friend WithEvents Panel4 As Panel
    Friend WithEvents Panel5 As Panel
    Friend WithEvents Panel6 As Panel
    Friend WithEvents Panel7 As Panel
    Friend WithEvents Panel8 As Panel
    Friend WithEvents Panel10 As Panel
    Friend WithEvents Panel11 As Panel
    Friend WithEvents Panel12 As Panel
    Friend WithEvents Panel13 As Panel
    Friend WithEvents Panel14 As Panel
    Friend WithEvents Panel16 As Panel
    Friend WithEvents Panel15 As Panel
    Friend WithEvents Panel17 As Panel
    Friend WithEvents Panel18 As Panel
    Friend WithEvents Panel19 As Panel
    Friend WithEvents Panel20 As Panel
    Friend WithEvents Panel21 As Panel
    Friend WithEvents Panel22 As Panel
    Friend WithEvents Panel23 As Panel
    Friend WithEvents Panel24 As Panel
    Friend WithEvents CheckBoxA As CheckBox
    Friend WithEvents CheckBoxI As CheckBox
    Friend WithEvents CheckBoxU As CheckBox
    Friend WithEvents CheckBoxEz As CheckBox
    Friend WithEvents CheckBoxAi As CheckBox
    Friend WithEvents CheckBoxEu As CheckBox
    Friend WithEvents Panel27 As Panel
    Friend WithEvents CheckBoxJ As CheckBox
    Friend WithEvents CheckBoxF As CheckBox
    Friend WithEvents CheckBoxS As CheckBox
    Friend WithEvents CheckBoxGn As CheckBox
    Friend WithEvents CheckBoxG As CheckBox
    Friend WithEvents CheckBoxD As CheckBox
    Friend WithEvents CheckBoxK As CheckBox
    Friend WithEvents CheckBoxB As CheckBox
    Friend WithEvents CheckBoxZ As CheckBox
    Friend WithEvents CheckBoxL As CheckBox
    Friend WithEvents Panel34 As Panel
    Friend WithEvents CheckBoxM As CheckBox
    Friend WithEvents Panel35 As Panel
    Friend WithEvents CheckBoxN As CheckBox
    Friend WithEvents Panel36 As Panel
    Friend WithEvents CheckBoxP As CheckBox
    Friend WithEvents Panel37 As Panel
    Friend WithEvents CheckBoxR As CheckBox
    Friend WithEvents Panel38 As Panel
    Friend WithEvents CheckBoxT As CheckBox
    Friend WithEvents Panel39 As Panel
    Friend WithEvents CheckBoxV As CheckBox
    Friend WithEvents Panel40 As Panel
    Friend WithEvents CheckBoxCh As CheckBox
    Friend WithEvents Panel41 As Panel
    Friend WithEvents CheckBoxIng As CheckBox
    Friend WithEvents CheckBoxMuette As CheckBox
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents souligne As CheckBox
    Friend WithEvents gras As CheckBox
    Friend WithEvents col As CheckBox
    Friend WithEvents Panel25 As Panel
    Friend WithEvents CheckBoxOin As CheckBox
    Friend WithEvents Panel26 As Panel
    Friend WithEvents CheckBoxIon As CheckBox
    Friend WithEvents Panel28 As Panel
    Friend WithEvents Panel29 As Panel
    Friend WithEvents CheckBoxIen As CheckBox
    Friend WithEvents CouleurMuette As Button
    Friend WithEvents BtnDeselectionner As Button
    Friend WithEvents CheckBoxIl As CheckBox
    Friend WithEvents CouleurA As Button
    Friend WithEvents CouleurO As Button
    Friend WithEvents CouleurB As Button
    Friend WithEvents CouleurIN As Button
    Friend WithEvents CouleurET As Button
    Friend WithEvents CouleurOI As Button
    Friend WithEvents CouleurUN As Button
    Friend WithEvents CouleurE As Button
    Friend WithEvents CouleurF As Button
    Friend WithEvents CouleurM As Button
    Friend WithEvents CouleurR As Button
    Friend WithEvents CouleurCH As Button
    Friend WithEvents ChargerCouleur As Button
    Friend WithEvents EnregistrerConfig As Button
    Friend WithEvents CouleurAI As Button
    Friend WithEvents CouleurU As Button
    Friend WithEvents CouleurI As Button
    Friend WithEvents CouleurOU As Button
    Friend WithEvents CouleurS As Button
    Friend WithEvents CouleurD As Button
    Friend WithEvents CouleurK As Button
    Friend WithEvents CouleurJ As Button
    Friend WithEvents CouleurG As Button
    Friend WithEvents CouleurL As Button
    Friend WithEvents CouleurGN As Button
    Friend WithEvents CouleurN As Button
    Friend WithEvents CouleurP As Button
    Friend WithEvents CouleurZ As Button
    Friend WithEvents CouleurT As Button
    Friend WithEvents CouleurV As Button
    Friend WithEvents CouleurON As Button
    Friend WithEvents CouleurING As Button
    Friend WithEvents CouleurION As Button
    Friend WithEvents CouleurAN As Button
    Friend WithEvents CouleurOIN As Button
    Friend WithEvents CouleurIEN As Button
    Friend WithEvents CouleurAIL As Button
    Friend WithEvents BtnRAZ As Button
    Friend WithEvents ChargerSelection As Button
    Friend WithEvents EnregistrerSelection As Button
End Class
