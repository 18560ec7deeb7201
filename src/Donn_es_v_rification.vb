' Checks the node, bar, load and combination data held in module-level arrays before the structure
' is computed, and leaves the outcome in the shared flag indicatif_controle_données.
' controle_données sets that flag to True, then runs the checks in a fixed order. Each check
' clears the flag and shows a message box on a problem, and every later check runs only while the
' flag is still True, so reporting stops after the first kind of problem found. Combination checks
' run only when nombre_combis is at least 1. Bars, loads and combinations refer to nodes, elements
' and load cases by their Numero label, found by linear search, not by array index.
Imports System.Windows.Forms

Module Données_vérification


    '     CONTROLE DES DONNEES
    ' ==================================
    ' Vérification des données saisies
    ' *********************************

    Public Sub controle_données(ByVal Tableau1 As DataGridView, ByVal Tableau2 As DataGridView, ByVal Tableau3 As DataGridView, ByVal Tableau4 As DataGridView)

        ' Any exception that a check does not catch itself, such as CInt or CSng on non-numeric
        ' text, ends all remaining checks with the generic message below and the flag False.
        Try       'pour répondre au besoin de faire un CleanUp24 des barres

            indicatif_controle_données = True
            Call noeud_doublon()
            If indicatif_controle_données = True Then Call noeud_extremite_barre()
            If indicatif_controle_données = True Then Call barre_noeud_distinct()
            If indicatif_controle_données = True Then Call barre_noeud_existant()
            If indicatif_controle_données = True Then Call chargement_localisation_existante()
            ' This check must come after chargement_localisation_existante: its node search has no
            ' upper bound and relies on every label a nodal load names already being known to
            ' exist.
            If indicatif_controle_données = True Then Call chargement_noeud_debloque()
            If indicatif_controle_données = True And nombre_combis >= 1 Then Call combi_charge_existante()
            If indicatif_controle_données = True And nombre_combis >= 1 Then Call combi_identique()
            If indicatif_controle_données = True Then Call noeud_intermediaire()

        Catch ex As Exception

            MsgBox("Une saisie inattendue a été détectée. Merci de vérifier vos données.")
            indicatif_controle_données = False

        End Try


    End Sub

 
    '     2 NOEUDS ISSUS DE LA LISTE
    ' *******************************
    Public Sub noeud_doublon()

        Dim compteur_i%, compteur_j%

        ' Each pair of nodes is compared once, with j starting after i. Coordinates must be
        ' exactly equal after conversion to Single. Every coinciding pair gets its own message, so
        ' three nodes at one point give three messages, for pairs (1,2), (1,3) and (2,3).
        For compteur_i = 1 To nombre_noeuds
            For compteur_j = compteur_i + 1 To nombre_noeuds
                If CSng(données_noeuds(compteur_i).CoordX) = CSng(données_noeuds(compteur_j).CoordX) And _
                    CSng(données_noeuds(compteur_i).CoordY) = CSng(données_noeuds(compteur_j).CoordY) And _
                    CSng(données_noeuds(compteur_i).CoordZ) = CSng(données_noeuds(compteur_j).CoordZ) Then

                    indicatif_controle_données = False
                    MsgBox("Les noeuds " & données_noeuds(compteur_i).Numero & " et " & données_noeuds(compteur_j).Numero & " sont doublons.")

                End If

            Next compteur_j

        Next compteur_i

    End Sub


    '   2 BARRES POSSEDENT CES NOEUDS COMME EXTREMITE
    ' *************************************************
    Private Sub noeud_extremite_barre()


        Dim compteur_i%, compteur_j%, numero_noeud_non_extremite%
        Dim rapprochement_extremite% '0 = pas d'extremité trouvée

        ' The scan stops at the first node that no bar uses as Noeud1 or Noeud2, so only that node
        ' is reported even if others are also unused.
        compteur_i = 1

        Do While compteur_i <= nombre_noeuds

            rapprochement_extremite = 0
            compteur_j = 1
            Do While compteur_j <= nombre_barres And rapprochement_extremite = 0

                ' The node's Numero label is compared with the bar ends converted by CInt, not its
                ' position in données_noeuds.
                If Not données_noeuds(compteur_i).Numero = CInt(données_barres(compteur_j).Noeud1) _
                    And Not données_noeuds(compteur_i).Numero = CInt(données_barres(compteur_j).Noeud2) Then
                    compteur_j = compteur_j + 1
                Else
                    rapprochement_extremite = 1
                End If

            Loop

            If rapprochement_extremite = 1 Then compteur_i = compteur_i + 1

            If rapprochement_extremite = 0 Then

                numero_noeud_non_extremite = compteur_i
                ' Moving the index past nombre_noeuds ends the outer loop while
                ' rapprochement_extremite stays 0, which is the value the test after the loop
                ' reads.
                compteur_i = nombre_noeuds + 1

            End If

        Loop

        If rapprochement_extremite = 0 Then
            indicatif_controle_données = False
            MsgBox("Le noeud " & données_noeuds(numero_noeud_non_extremite).Numero & " n'est pas extrémité de barre.")
        End If

    End Sub


    '      2 NOEUDS N'EXTREMITE DE BARRE
    '          ONT PAS MEME NUMERO
    ' ************************************
    Public Sub barre_noeud_distinct()

        Dim compteur_i%

        For compteur_i = 1 To nombre_barres

            If CInt(données_barres(compteur_i).Noeud1) = CInt(données_barres(compteur_i).Noeud2) Then
                indicatif_controle_données = False
                MsgBox("La barre " & données_barres(compteur_i).Numero & " est définie par 2 noeuds identiques.")
            End If

        Next compteur_i

    End Sub

    '     2 NOEUDS D'EXTREMITE DE BARRE
    '            SONT DEFINIS
    ' ************************************
    Public Sub barre_noeud_existant()

        Dim compteur_i%, compteur_j%, compteur_k%
        Dim drapeau1%, drapeau2%, numero_barre_non_valide%

        ' For each bar, two linear searches over the node labels look for Noeud1 and Noeud2. As in
        ' noeud_extremite_barre, the first bar with either end missing stops the loop and is the
        ' only one reported.
        compteur_i = 1

        Do While compteur_i <= nombre_barres

            compteur_j = 1
            compteur_k = 1
            drapeau1 = 0
            drapeau2 = 0

            Do While compteur_j <= nombre_noeuds And drapeau1 = 0

                If CInt(données_barres(compteur_i).Noeud1) <> données_noeuds(compteur_j).Numero Then
                    compteur_j = compteur_j + 1
                Else
                    drapeau1 = 1
                End If

            Loop

            'attention, je mets un simple & et pas un && car les deux conditions sont quasi-toutes vraies
            Do While compteur_k <= nombre_noeuds And drapeau2 = 0

                If CInt(données_barres(compteur_i).Noeud2) <> données_noeuds(compteur_k).Numero Then
                    compteur_k = compteur_k + 1
                Else
                    drapeau2 = 1
                End If

            Loop

            If drapeau1 = 1 And drapeau2 = 1 Then compteur_i = compteur_i + 1

            If drapeau1 = 0 Or drapeau2 = 0 Then

                numero_barre_non_valide = compteur_i
                compteur_i = nombre_barres + 1

            End If

        Loop

        If drapeau1 = 0 Or drapeau2 = 0 Then

            indicatif_controle_données = False
            ' petit enrobage de sécurité pour une erreur qui a été soulevée :
            ' -> "données_barres(numero_barre_non_valide).Numero" ...
            ' il semblerait que ce paramètre n'est pas instancié
            Try

                MsgBox("La barre " & données_barres(numero_barre_non_valide).Numero & " est définie par un noeud non existant.")

            Catch
            Finally

            End Try

        End If

    End Sub

    '            UN CHARGEMENT NODAL OU LINEIQUE
    '                EST APPLIQUE A UN NOEUD
    '                   OU A UNE BARRE 
    ' ******************************************************** 
    Private Sub chargement_localisation_existante()

        Dim compteur_i%, compteur_j%
        Dim drapeau%, numero_charge_non_valide%
        Dim indicatif As Boolean, indicatif2 As Boolean
        Dim numero_element_localisation%

        ' For each load, localisation(load, j) lists the labels of the nodes or bars the load acts
        ' on, ending at the first 0. indicatif records whether the last label searched was found.
        ' indicatif2 stops the label loop at the first missing label.
        compteur_i = 1
        indicatif = True
        indicatif2 = False

        Do While compteur_i <= nombre_charges

            compteur_j = 1

            ' If reading localisation past a row's last column throws, the exception is caught
            ' here and indicatif keeps its last value, so a full row whose labels all exist still
            ' passes. A load whose first entry is 0 passes as well, because no label is searched.
            Try

                Do Until localisation(compteur_i, compteur_j) = 0 Or indicatif2 = True

                    drapeau = 1
                    indicatif = False

                    ' The type of the load decides the search: "Nodal" loads are matched against
                    ' node labels, and any other type against bar labels. For example, a nodal
                    ' load located on (4, 7, 0) searches label 4, then 7; if no node is labelled
                    ' 7, the loop stops and that load is reported.
                    Do Until drapeau > CInt(IIf(données_charges(compteur_i).Type = "Nodal", nombre_noeuds, nombre_barres)) Or indicatif = True

                        If données_charges(compteur_i).Type = "Nodal" Then
                            numero_element_localisation = données_noeuds(drapeau).Numero
                        End If

                        If données_charges(compteur_i).Type <> "Nodal" Then
                            numero_element_localisation = données_barres(drapeau).Numero
                        End If

                        If localisation(compteur_i, compteur_j) <> numero_element_localisation Then

                            'incrémente l'indice dans le tableau de la liste des éléments utilisés pour tester la localisation
                            drapeau = drapeau + 1

                        Else

                            indicatif = True

                        End If

                    Loop

                    If indicatif = True Then
                        compteur_j = compteur_j + 1
                    Else
                        indicatif2 = True
                    End If

                Loop

            Catch

            End Try

            ' The scan moves to the next load only when all its labels were found; otherwise
            ' compteur_i jumps past nombre_charges, so only the first invalid load is reported.
            If indicatif = True Then compteur_i = compteur_i + 1

            If indicatif = False Then
                numero_charge_non_valide = compteur_i
                compteur_i = nombre_charges + 1
            End If

        Loop

        If indicatif = False Then
            indicatif_controle_données = False
            MsgBox("Le cas de charge " & données_charges(numero_charge_non_valide).Numero & " est appliqué sur un noeud ou une barre non existant.")
        End If

    End Sub

    '            UN CHARGEMENT NODAL EST APPLIQUE A UN NOEUD NON BLOQUE
    ' *************************************************************************
    Private Sub chargement_noeud_debloque()

        Dim compteur_i%, compteur_j%, compteur_k%, numero_charge_non_valide%

        ' For each nodal load and each node it is applied to, a nonzero component on a direction
        ' that the node blocks is reported, for example FZ = -10 on a node with BlocageDZ set.
        ' numero_charge_non_valide serves only as a stop flag. Once set to 1 it is never reset, so
        ' the label loops of all later loads end at once.
        For compteur_i = 1 To nombre_charges

            If données_charges(compteur_i).Type = "Nodal" Then

                compteur_k = 1

                Try

                    Do Until localisation(compteur_i, compteur_k) = 0 Or numero_charge_non_valide = 1

                        compteur_j = 1

                        Do Until localisation(compteur_i, compteur_k) = données_noeuds(compteur_j).Numero

                            compteur_j = compteur_j + 1

                        Loop

                        If (données_charges(compteur_i).FX <> 0 And données_noeuds(compteur_j).BlocageDX = True) _
                            Or (données_charges(compteur_i).FY <> 0 And données_noeuds(compteur_j).BlocageDY = True) _
                            Or (données_charges(compteur_i).FZ <> 0 And données_noeuds(compteur_j).BlocageDZ = True) _
                            Or (données_charges(compteur_i).MX <> 0 And données_noeuds(compteur_j).BlocageRX = True) _
                            Or (données_charges(compteur_i).MY <> 0 And données_noeuds(compteur_j).BlocageRY = True) _
                            Or (données_charges(compteur_i).MZ <> 0 And données_noeuds(compteur_j).BlocageRZ = True) Then


                            indicatif_controle_données = False

                            numero_charge_non_valide = 1

                            MsgBox("Le chargement nodal " & données_charges(compteur_i).Numero & " est appliqué sur un degré de liberté bloqué.")

                        End If

                        compteur_k = compteur_k + 1

                    Loop

                Catch

                End Try

            End If

        Next compteur_i

    End Sub

    '   UN CAS DE CHARGE PRIS EN COMPTE DANS UNE COMBINAISON EXISTE BIEN DANS LA LISTE
    ' ********************************************************************************
    Private Sub combi_charge_existante()

        Dim compteur_i%, compteur_j%, compteur_k%
        Dim drapeau%, numero_combi_non_valide%

        ' Each row of données_combis is one combination: column 1 holds its number, and columns 3,
        ' 5, 7 and so on hold the load cases or combinations it refers to. The columns in between
        ' are stepped over. The first combination with an unknown reference stops the scan and is
        ' the only one reported.
        compteur_i = 1

        Do While compteur_i <= nombre_combis

            compteur_j = 3


            Do Until compteur_j > nombre_colonnes_dans_combis - 1

                compteur_k = 1

                'Pour un tableau de string, array(x,y) = "" renvoi Vrai si array(x,y)= Nothing
                ' permet alors de régler le problème de 2 ";;" successifs abusifs
                If CStr(données_combis(compteur_i, compteur_j)) <> "" Then drapeau = 0
                If CStr(données_combis(compteur_i, compteur_j)) <> "" Then GoTo 07

                drapeau = 1
07:              Do Until compteur_k > nombre_charges Or drapeau = 1

                    If CInt(données_combis(compteur_i, compteur_j)) <> données_charges(compteur_k).Numero Then
                        compteur_k = compteur_k + 1
                    Else
                        drapeau = 1
                    End If

                Loop

                ' A number that is not a load case may still name a combination from an earlier
                ' row (k < i). With combinations 101 in row 1 and 102 in row 2, row 2 may refer to
                ' 101, but row 1 may not refer to 102, and no row may refer to itself.
                If compteur_k > nombre_charges And drapeau = 0 Then

                    compteur_k = 1

                    Do Until compteur_k >= compteur_i Or drapeau = 1

                        If CInt(données_combis(compteur_i, compteur_j)) <> CInt(données_combis(compteur_k, 1)) Then
                            compteur_k = compteur_k + 1
                        Else
                            drapeau = 1
                        End If

                    Loop

                End If

                If drapeau = 1 Then compteur_j = compteur_j + 2

                If drapeau = 0 Then

                    compteur_j = nombre_colonnes_dans_combis + 1

                End If

            Loop

            If drapeau = 1 Then compteur_i = compteur_i + 1

            If drapeau = 0 Then

                numero_combi_non_valide = compteur_i
                compteur_i = nombre_combis + 1

            End If

        Loop

        If drapeau = 0 Then
            indicatif_controle_données = False
            MsgBox("La combinaison " & CInt(données_combis(numero_combi_non_valide, 1)) & " est définie avec un cas de charge non existant.")
        End If

    End Sub


    '          UNE COMBI N'APPARAIT QU'UNE FOIS
    ' *****************************************
    Private Sub combi_identique()

        Dim compteur_i%, compteur_j%

        ' Each pair of rows is compared once on the integer value of column 1, and every duplicate
        ' pair gets its own message.
        For compteur_i = 1 To nombre_combis
            For compteur_j = compteur_i + 1 To nombre_combis

                If CInt(données_combis(compteur_i, 1)) = CInt(données_combis(compteur_j, 1)) Then
                    indicatif_controle_données = False
                    MsgBox("La combinaison " & CInt(données_combis(compteur_i, 1)) & " est définie 2 fois.")
                End If

            Next compteur_j
        Next compteur_i

    End Sub


    '      VERIFICATION DE L'ABSENCE DE NOEUD INTERMEDAIRE SUR UNE BARRE
    ' *********************************************************************
    Private Sub noeud_intermediaire()

        'Il y a noeud intermédiaire sur une barre ssi il y a intersection entre la barre et le noeud.
        'Pour se faire : on exprime le système des équations paramétriques de la droite définie par le noeud passant par "barre"(barre dx,dy...)
        '                et on regarde si l'on peut avoir un paramètre solution compris dans ]0,1[.
        '                (par soucis de compréhension et de généralisation, l'espace projectif est utilisé)

        Dim compteur_i As Integer, compteur_j As Integer, drapeau As Boolean
        Dim t1!, t2!, t3!, x01!, y01!, z01!, x02!, y02!, z02!, x0!, y0!, z0!
        ' mm: half the 0.1 mm to which the grid shows coordinates.
        Const ecart_max As Double = 0.05

        ' The search stops at the first node found strictly inside any bar. noeud1 and noeud2 are
        ' read as indices into données_noeuds right after récupération_noeuds_barre is called for
        ' the current bar.
        drapeau = False
        compteur_i = 1

        Do Until compteur_i > nombre_barres Or drapeau = True

            Call récupération_noeuds_barre(compteur_i)

            x01 = CSng(données_noeuds(noeud1).CoordX)
            y01 = CSng(données_noeuds(noeud1).CoordY)
            z01 = CSng(données_noeuds(noeud1).CoordZ)

            x02 = CSng(données_noeuds(noeud2).CoordX)
            y02 = CSng(données_noeuds(noeud2).CoordY)
            z02 = CSng(données_noeuds(noeud2).CoordZ)

            compteur_j = 1

            Do Until compteur_j > nombre_noeuds Or drapeau = True

                x0 = CSng(données_noeuds(compteur_j).CoordX)
                y0 = CSng(données_noeuds(compteur_j).CoordY)
                z0 = CSng(données_noeuds(compteur_j).CoordZ)

                ' The parameter is taken along the first axis on which the bar has extent, which
                ' avoids a division by zero; a bar whose ends coincide is never tested. The other
                ' two coordinates must then match to within ecart_max: Single rounding misses an
                ' exact match, for example node (600,0,600.3) on the bar (0,0,0)-(1000,0,1000.5).
                If x01 <> x02 Then

                    t1 = (x0 - x01) / (x02 - x01)

                    ' Requiring 0 < t < 1 leaves out the bar's own ends. On bar
                    ' (0,0,0)-(1000,0,0), node (250,0,0) gives t1 = 0.25 with zero residuals and
                    ' is flagged, while end node (1000,0,0) gives t1 = 1 and is not.
                    If Math.Abs(y0 - y01 - t1 * (y02 - y01)) < ecart_max And Math.Abs(z0 - z01 - t1 * (z02 - z01)) < ecart_max And t1 > 0 And t1 < 1 Then drapeau = True

                ElseIf y01 <> y02 Then

                    t2 = (y0 - y01) / (y02 - y01)

                    If Math.Abs(x0 - x01 - t2 * (x02 - x01)) < ecart_max And Math.Abs(z0 - z01 - t2 * (z02 - z01)) < ecart_max And t2 > 0 And t2 < 1 Then drapeau = True

                ElseIf z01 <> z02 Then

                    t3 = (z0 - z01) / (z02 - z01)

                    If Math.Abs(x0 - x01 - t3 * (x02 - x01)) < ecart_max And Math.Abs(y0 - y01 - t3 * (y02 - y01)) < ecart_max And t3 > 0 And t3 < 1 Then drapeau = True

                End If

                compteur_j = compteur_j + 1

            Loop

            compteur_i = compteur_i + 1

        Loop

        ' After a match, both counters are incremented once more: compteur_j before the inner loop
        ' ends, and compteur_i before the outer one does. Subtracting 1 recovers the node and bar
        ' that were found.
        If drapeau = True Then
            Dim reponse As DialogResult
            reponse = MsgBox("Le noeud " & données_noeuds(compteur_j - 1).Numero & " n'appartient pas à la barre " & données_barres(compteur_i - 1).Numero & " .Voulez-vous continuer ?", MsgBoxStyle.YesNo, "Avertissement")
            ' The MsgBox result is converted to DialogResult, whose Yes has the same value.
            ' Answering Yes keeps the flag True and lets the computation go on; No fails the
            ' checks like any other problem.
            indicatif_controle_données = IIf(reponse = DialogResult.Yes, True, False)
        End If

    End Sub


End Module
