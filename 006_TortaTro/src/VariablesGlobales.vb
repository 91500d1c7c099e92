' Réglages de l'éditeur partagés par toutes les fenêtres (et par les préférences de l'add-in Word).
Module VariablesGlobales
    Public SyllabeCF As Integer
    Public SuspendreEchoCar, fond, LectureOn, EchoOn, EchocaracOn As Boolean
    Public PoliceDefaut As String
    Public TaillePDefaut As Single
    Public Syllabe1Defaut, Syllabe2Defaut, MuettesDefaut, Ligne1Defaut, Ligne2Defaut, Ligne3Defaut As Color
    Public Voix, Voixcar, Espace As String
    Public vitesseLecture As Integer
    Public volumeLecture As Integer = 100
    Public EspacementLigne, EspacementMot As Integer
End Module
