Imports System.Text.RegularExpressions

Partial Module FonctionSon

    Dim texte As String
    Dim m, m2 As Match
    Dim liste_voyelles = New String() {"a", "à", "â", "e", "é", "è", "ê", "ë", "i", "î", "ï", "o", "ô", "ö", "u", "ù", "û", "ü", "y"}.ToList ' voyelles de transformation en r retroflexe
    Dim liste_voyelles2 = New String() {"a", "à", "â", "e", "é", "è", "ê", "ë", "i", "î", "ï", "o", "ô", "ö", "u", "ù", "û", "ü"}.ToList   ' voyelles de transformation en r retroflexe

    ' VARIABLES POUR LE OI 
    Dim list_oi1 = (New String() {"adéquat", "adéquats", "adéquate", "adéquates", "adéquation", "adéquations", "adéquatement", "aquaculture", "aquaculteur",
                         "aquaculteurs", "aquacultrice", "aquacultrices", "aquarelle", "aquarelles", "aquarelliste", "aquarellistes", "aquarium", "aquariums",
                         "aquatique", "aquatiques", "desquamation", "desquamations", "équateur", "équatorial", "équatoriaux", "équatoriale", "équatoriales", "équation",
                         "équations", "inadéquat", "inadéquats", "inadéquate", "inadéquates", "inadéquation", "inadéquations", "péréquation", "péréquations", "quadragénaire",
                         "quadragénaires", "quadrature", "quadratures", "quatuor", "quatuors", "squat", "squats", "squash", "subaquatique", "subaquatiques",
                         "subéquatorial", "subéquatorials", "subéquatoriale", "subéquatoriales"}).ToList

    Dim list_oi2 = (New String() {"bivouac", "bivouacs", "couac", "couacs", "couard", "couards", "couarde", "couardes", "couardise", "dédouanement", "douane", "douanes",
                         "douanier", "douaniers", "douanière", "douanières", "escouade", "escouades", "gouaille", "gouallante", "gouape", "gouapes",
                         "gouache", "gouaches", "ouailles", "ouate", "pouah", "touareg", "touaregs", "zouave", "zouaves"}).ToList

    Dim list_oi3 = (New String() {"moelle", "moelleux", "moelleuse", "moellon", "moellons", "poêle"}).ToList

    Dim list_oi4 = (New String() {"couenne", "couennes"}).ToList

    Dim list_oi5 = (New String() {"waters", "watomi"}).ToList


    Dim list_il = (New String() {"fusil", "fusils", "gentil", "gentils", "sourcil", "sourcils", "cul", "culs"}).ToList

    Dim list_c = (New String() {"ajonc", "jonc", "banc", "blanc", "clerc", "accroc", "croc", "escroc", "flanc", "porc", "tabac", "estomac",
                                "ajoncs", "joncs", "bancs", "blancs", "clercs", "accrocs", "crocs", "escrocs", "flancs", "porcs", "tabacs", "estomacs"}).ToList

    Dim list_tous = (New String() {"les", "mes", "tes", "ses", "nos", "vos", "leurs"}).ToList

    ''' <summary>
    ''' Words whose "aon" is coloured as one block of three letters.
    ''' </summary>
    Dim list_aon = (New String() {"faon", "faons", "paon", "paons", "taon", "taons"}).ToList

    ' exceptions er de mots qui ne doivent pas être prononcés er, mais é.r
    Dim list_er = (New String() {"amer", "bookmaker", "cancer", "carter", "cathéter", "cher", "cocker", "cuiller", "cutter", "docker", "enfer", "fer", "fier", "gangster",
                         "geyser", "hier", "hiver", "hyper", "inter", "joker", "kaiser", "kascher", "leader", "mer", "outremer", "pater", "starter", "super", "ver", "water"}).ToList

    Dim list_ers = (New String() {"amers", "bookmakers", "cancers", "carters", "cathéters", "chers", "cockers", "cuillers", "cutters", "dockers", "enfers", "fers", "fiers", "gangsters",
                         "geysers", "hivers", "jokers", "kaschers", "leaders", "mers", "paters", "vers"}).ToList

    ''' <summary>
    ''' Words whose final ent is coloured as the an sound. Only the whole word matches, so plurals
    ''' are not covered by this list.
    ''' </summary>
    Dim liste_ent = (New String() {"accent", "accident", "adhérent", "adjacent", "adolescent", "afférent", "affluent", "agent", "antécedent",
                          "apparent", "arborescent", "ardent", "argent", "arpent", "astringent", "auvent", "avent", "cent", "chiendent", "client",
                          "coefficient", "cohérent", "comment", "compétent", "concupiscent", "concurrent", "confident", "confluent", "conséquent",
                          "content", "contingent", "continent", "contrevent", "convalescent", "convergent", "corpulent", "couvent", "décadent",
                          "décent", "dent", "déliquescent", "détergent", "déponent", "dissident", "divergent", "dolent",
                          "effervescent", "éloquent", "engoulevent", "entregent", "équivalent", "escient", "évanescent", "évent", "évident", "excédent",
                          "excellent", "excipient", "féculent", "ferment", "fervent", "fluorescent", "fréquent", "grignotement", "impatient", "impenitent", "impotent",
                          "imprudent", "incandescent", "incident", "incohérent", "incompétent", "inconséquent", "inconvénient", "indigent", "indolent", "indulgent",
                          "ingrédient", "inhérent", "innocent", "insolent", "intelligent", "intermittent", "jacent", "gradient", "gent",
                          "latent", "lent", "luminescent", "lorient", "munificent", "négligent", "occident", "omnipotent", "omniprésent", "onguent",
                          "opalécent", "opulent", "orient", "paravent", "pénitent", "phosphorescent", "polyvalent", "pourcent", "précédent", "présent",
                          "président", "prudent", "pulvérulent", "purulent", "quotient", "récent", "récipient", "référent", "relent", "régent", "répent", "résident",
                          "réticent", "sanguinolent", "sent", "sergent", "serpent", "souvent", "succulent", "talent", "torrent", "trident", "truculent", "turbulent",
                          "turgescent", "urgent", "vent", "ventripotent", "vincent", "violent", "virulent"}).ToList

    ''' <summary>
    ''' These infinitives are used to recognise verb forms ending in "ment". An entry listed twice
    ''' changes nothing for Contains.
    ''' </summary>
    Dim liste_mer = (New String() {"abimer", "abimer", "acclamer", "accoutumer", "affamer", "affirmer", "aimer", "alarmer", "allumer", "amalgamer", "animer", "approximer",
                                "armer", "arrimer", "assommer", "assumer", "blasphemer", "blamer", "bramer", "brimer", "calmer", "camer", "carmer", "charmer", "chloroformer", "chomer",
                                "clamer", "comprimer", "confirmer", "conformer", "consommer", "consumer", "costumer", "cramer", "crêmer", "damer", "décimer", "déclamer", "décomprimer",
                                "déformer", "dégommer", "dénommer", "déplumer", "déprimer", "déprogrammer", "désaccoutumer", "désarmer", "désenfumer",
                                "désaccoutumer", "désarmer", "désinformer", "desquamer", "diffamer", "diplomer",
                                "écremer", "écumer", "élimer", "embaumer", "embrumer", "empaumer", "emplumer", "enfermer", "enflammer", "enfumer", "enrhumer", "entamer",
                                "enthousiasmer", "entraimer", "envenimer", "escrimer", "essaimer", "estimer", "étamer", "exclamer", "exhumer", "exprimer",
                                "fantasmer", "fermer", "filmer", "flemmer", "former", "frimer", "fumer", "gendarmer", "gemmer", "germer", "gommer", "grammer",
                                "grimer", "groumer", "humer", "imprimer", "infirmer", "informer", "inhumer", "intimer", "lamer", "légitimer", "limer",
                                "mésestimer", "millesimer", "microfilmer", "mimer", "nommer", "opprimer", "palmer", "pamer", "parfumer", "parsemer", "paumer", "périmer",
                                "plumer", "pommer", "préformer", "prénommer", "présumer", "primer", "proclamer", "programmer", "rallumer", "ramer", "ranimer", "refermer", "réformer",
                                "refumer", "remplumer", "renfermer", "renommer", "rentamer", "renvenimer", "reprogrammer", "ressemer", "retransformer",
                                "réaccoutumer", "réaffirmer", "réanimer", "réarmer", "réassumer", "réclamer", "rédimer", "réimprimer", "réprimer", "résumer", "rétamer", "rimer",
                                "rythmer", "semer", "slalomer", "sommer", "sublimer", "supprimer", "surestimer", "surnommer", "tramer", "transformer", "transhumer", "trimer", "zoomer"}).ToList

    ' VARIABLES POUR LE CH OU LE K SUIVIENT D'UN E OU UN I
    Dim liste_chK = (New String() {"achilée", "anachorète", "archange", "archéen", "archétype", "archéologue", "archéologie", "bronchopneumonie",
                            "chœur", "choeur", "choriste", "choru", "chorégraphique", "chorégraphie", "chorégraphe", "chorale", "chrome", "chromer",
                            "chronologie", "chorée", "écho", "manichéen", "orchidée", "orchestre"}).ToList

    ' VARIABLE POUR LE S FINAL 

    ' ces mots se terminent par "us" et ne prennent pas de s final
    Dim liste_Sfinal = (New String() {"Zeus", "virus", "vénus", "versus", "utérus", "us", "typhus", "tumulus", "trolleybus", "terminus", "sus",
                           "stratus", "sinus", "sanctus", "Romulus", "rictus", "Rémus", "rébus", "rasibus", "radius", "quitus", "prunus", "plexus", "phallus",
                           "papyrus", "oasis", "opus", "omnibus", "olibrius", "mucus", "motus", "mordicus", "modus", "minus", "microbus", "médius", "malus", "lupus",
                           "lotus", "lapsus", "humus", "hiatus", "gus", "gibus", "Fréjus", "foetus", "eucalyptus", "diplodocus", "détritus", "cursus", "cumulus",
                           "cubitus", "crocus", "cosinus", "corpus", "consensus", "chorus", "campus", "cactus", "bus", "burnous", "bonus", "blocus", "blockhaus", "bibliobus",
                                           "autobus", "argus", "anus", "angélus", "airbus", "ours", "mas", "hélas", "Arras", "vasistas", "bis", "ibis", "jadis", "lys", "pastis", "cassis", "maïs",
                           "myosotis", "oasis", "tennis", "volubilis", "os", "cosmos", "rhinocéros", "albatros", "cacatoès", "aloès", "couscous", "miss", "express"}).ToList

    ' VARIABLE POUR LE G FINAL
    'ces mots se terminent par "g" et ne prennent pas de s final 
    Dim liste_Gfinal = (New String() {"zig", "zigzag", "touareg", "pong", "mustang", "iceberg", "Hongkong", "Gutengerg",
                            "grog", "goulag", "gang", "gag", "antigang"}).ToList


    Dim liste_Tfinal = (New String() {"accessit", "affidavit", "août", "audit", "azimut", "brut", "but", "cajeput", "chut", "coït",
                            "déficit", "diktat", "dot", "exit", "exact", "granit", "huit", "inuit", "magnificat", "mazout",
                            "net", "occiput", "prétérit", "prurit", "rut", "satisfecit", "scorbut", "transat", "ut", "vingt", "volt", "yaourt", "zut", "foot"}).ToList

    Dim liste_ECTfinal = (New String() {"suspect", "respect", "prospect", "non-respect", "irrespect", "aspect"}).ToList

    Public Sub preTraitement()
        ' Decoupage du texte en mots : les données sont stockées dans mots
        Dim separateurs() As String = {" ", ".", "?", ",", ":", "!", "-", "'", "’"}
        ' The positions stored in placeMots refer to the text as read at this call.
        texte = Editeur.RichTextBox1.Text
        texte = texte.ToLower()
        ' It is swapped for a single comma, so it ends a word like the other separators.
        texte = texte.Replace(Chr(133), ",")
        ' A propos de Chr(160) retransformé en , au lieu de ." ".
        ' Car Chr(160) provient de Chr(0D), ligne suivante. Ce n'est donc pas une espace.
        ' Cela provient des retours à la ligne : il faut sans doute considérer que c'est une , aussi
        texte = texte.Replace(Chr(160), ",")
        ' Line feeds become commas, so each line end separates words with one character; carriage
        ' returns are removed.
        texte = texte.Replace(vbCr, "").Replace(vbLf, ",")
        ' Consecutive separators give no empty words. An empty text gives no words, and the loop
        ' below does not run. Characters not in separateurs stay part of a word.
        mots = Texte.Split(separateurs, StringSplitOptions.RemoveEmptyEntries)
        ReDim placeMots(0 To mots.Length)
        Dim dep As Integer = 0 '  index dans le texte de depart
        Dim i As Integer   ' index du mot
        For i = 0 To UBound(mots)
            Dim k As Integer   ' index caractère
            ' Searching from the end of the previous word keeps words in order, so repeated words
            ' get their own positions. In "le chat le" the two "le" are found at 0 and 8.
            k = Texte.IndexOf(mots(i), dep)
            If k <> -1 Then
                PlaceMots(i) = k    ' on mémorise la position du mot dans placeMots()
            End If
            dep = k + Len(mots(i))  ' on avance de la longueur du mot
        Next
    End Sub

    ' Traitement des diverses formes de an
    Public Sub traitementAn()

        ' Every alternative starts at the two letters to colour. A third matched letter is only
        ' context and stays uncoloured. "an" before a vowel or another n ("banane", "panne") is
        ' left out. In "chambre", "am[bp]" matches at 2.
        Dim reg_an As String = "\ban\b|an\b|an[^aeéêèëiïouyn]|" +
                    "am[bp]|em[bp]|\bemm|(?<=\br)emm"
        Dim mot, redu As String
        Dim carac As Long
        For r = 0 To UBound(mots)
            mot = mots(r)
            m = Regex.Match(mot, reg_an, RegexOptions.IgnoreCase)
            While m.Success    ' il y a au moins 1 match
                ' This test only affects this loop; the later passes still run on "emmental".
                If mot <> "emmental" Then   ' emmental n'est pas comptabilisé comme un mot
                    carac = m.Index
                    carac = carac + PlaceMots(r)
                    ' m.Index is relative to the word. Adding the word's start gives the offset
                    ' used for colouring.
                    colorier(carac, 2, phoneme.CouleurAN.BackColor)
                End If
                m = m.NextMatch()
            End While       ' tant qu'il y a des matches
            ' Only the first match is handled. Index + 3 skips "dés", so in "désennuyer" positions
            ' 3 and 4, "en", are coloured.
            m = Regex.Match(mot, "désenn[aeéêèëiïouy]", RegexOptions.IgnoreCase)
            If m.Success Then
                carac = m.Index + 3
                carac = carac + PlaceMots(r)
                colorier(carac, 2, phoneme.CouleurAN.BackColor)
            End If
            ' A word-initial "en" is coloured even before a vowel or a second n, as in "ennui" or
            ' "enivrer".
            m = Regex.Match(mot, "\beniv|\bennei|\bennui|\bennuy|\beno|\benno", RegexOptions.IgnoreCase)
            While m.Success    ' il y a au moins 1 match
                carac = m.Index
                carac = carac + PlaceMots(r)
                colorier(carac, 2, phoneme.CouleurAN.BackColor)
                m = m.NextMatch()
            End While       ' tant qu'il y a des matches
            ' The \b restricts this to a word-initial "en" before a consonant other than n, as in
            ' "enfant".
            m = Regex.Match(mot, "\ben[^aeéêèëiïouyn]", RegexOptions.IgnoreCase)
            If m.Success Then
                carac = m.Index

                carac = carac + PlaceMots(r)
                colorier(carac, 2, phoneme.CouleurAN.BackColor)
            End If

            ' The leading class needs one character before "en", so a word-initial "en" never
            ' matches here and is left to the previous pass. Index + 1 skips that character. A "t"
            ' after "en" is excluded here and handled by the next pass.
            m = Regex.Match(mot, "[^bi]en[^aeéêèëiïouynt]", RegexOptions.IgnoreCase)
            While m.Success    ' il y a au moins 1 match
                carac = m.Index + 1
                carac = carac + placeMots(r)
                colorier(carac, 2, phoneme.CouleurAN.BackColor)
                m = m.NextMatch()
            End While


            ' A letter is required after "t", so a word-final "ent" never matches here; those
            ' words are decided below from the word lists. In "ventre" the match is at 0 and
            ' positions 1 and 2 are coloured.
            m = Regex.Match(mot, "[^i]ent[a-zâéêèëîï]", RegexOptions.IgnoreCase)
            While m.Success    ' il y a au moins 1 match
                carac = m.Index + 1
                carac = carac + placeMots(r)
                colorier(carac, 2, phoneme.CouleurAN.BackColor)
                m = m.NextMatch()
            End While       ' tant qu'il y a des matches

            ' Index + 2 skips the letter before "ien" and the "i". Because s, d and n are excluded
            ' after "ien" and a further letter is required, "bien", "chiens" and "viendra" stay
            ' uncoloured while "patienter" gets its "en".
            m = Regex.Match(mot, "[^b]ien[^aeéêèëiîïouynsd][a-zéêèëiîïûù]", RegexOptions.IgnoreCase)
            While m.Success
                ' on vérifie qu'il n'y a pas bien + suffixe ou bien + voyelle
                carac = m.Index + 2
                carac = carac + PlaceMots(r)
                colorier(carac, 2, phoneme.CouleurAN.BackColor)
                m = m.NextMatch()
            End While       ' tant qu'il y a des matches

            m = Regex.Match(mot, "éen\b|ien\b|ïen\b|yen\b", RegexOptions.IgnoreCase)
            ' Words ending in éen, ien, ïen or yen skip every later check, including the aon list.
            ' Colours already applied by the passes above stay.
            If m.Success Then
                ' on vérifie que ce ne sont pas des mots se terminant par ién comme médién, lucién etc ...
                Continue For
            End If

            ' Only the first match is used. For the word "en" it is at 0; otherwise it is the
            ' final "en".
            m = Regex.Match(mot, "\ben\b|en\b", RegexOptions.IgnoreCase)
            If m.Success Then
                carac = m.Index
                carac = carac + PlaceMots(r)
                colorier(carac, 2, phoneme.CouleurAN.BackColor)
            Else
                m = Regex.Match(mot, "ent\b", RegexOptions.IgnoreCase)
                If m.Success Then    ' si c'est un mot terminé par ent
                    ' ent sans aient ou oient
                    m2 = Regex.Match(mot, "aient\b|oient\b", RegexOptions.IgnoreCase)
                    ' This branch is empty: in -aient and -oient endings the ent is silent, so
                    ' nothing is coloured.
                    If m2.Success Then
                    Else
                        ' This is an exact, case-sensitive lookup; mot is already lower case from
                        ' preTraitement. A word ending in ent that is neither listed here nor a
                        ' "ment" word gets no colour, e.g. "parlent".
                        If liste_ent.Contains(mot) Then    ' ces mots ont un phonème qui se termine par n
                            carac = m.Index
                            carac = carac + PlaceMots(r)
                            colorier(carac, 2, phoneme.CouleurAN.BackColor)
                        Else
                            m2 = Regex.Match(mot, "ment\b", RegexOptions.IgnoreCase)
                            If m2.Success Then
                                ' Keeps the Mid start at 1 or above. A word matching "ment" at its
                                ' end already has at least four letters.
                                If mot.Length > 3 Then
                                    ' Mid is 1-based, so position Length-3 is the fourth letter
                                    ' from the end, the m of "ment". For "fument" (6 letters) it
                                    ' reads position 3, which is "m".
                                    Dim lettre3 As String = Mid(mot, mot.Length - 3, 1)
                                    If lettre3 = "m" Then   ' on a un mot terminé par "ment"
                                        ' Dropping the final "nt" and adding "r" rebuilds an
                                        ' infinitive. "fument" gives "fume" + "r" = "fumer", which
                                        ' is in liste_mer, so nothing is coloured. "moment" gives
                                        ' "momer", which is not listed, so its "en" is coloured.
                                        redu = Microsoft.VisualBasic.Left(mot, mot.Length - 2) + "r"
                                        ' si c'est un mot qui ne contient pas mer à sa fin
                                        If Not liste_mer.Contains(redu) Then
                                            carac = m.Index
                                            carac = carac + PlaceMots(r)
                                            colorier(carac, 2, phoneme.CouleurAN.BackColor)
                                        End If
                                    End If
                                End If
                            End If
                        End If ' ent ou ment
                    End If ' ce n'est pas aient ou oient
                End If  'ent
                ' est ce un mot en aon
                If list_aon.Contains(mot) Then    ' ces mots ont un phonème qui se termine par n
                    ' Colours three characters from the second letter of the word, which in "faon"
                    ' is "aon".
                    carac = PlaceMots(r) + 1 ' la carac qui correspond à a
                    colorier(carac, 3, phoneme.CouleurAN.BackColor)
                End If
            End If

        Next

        ' Gives focus back to the editor after colouring.
        Editeur.RichTextBox1.Focus()
    End Sub
End Module
