''' <summary>
''' Shared with every form; TroisiemeAller_Activated copies it into infinitif on each activation.
''' </summary>
Module ModuleTroisiemeGroupe

    'Déclaration de la variable Aconjuguer
    Public Aconjuguer As String

End Module
