' Runs a linear static analysis of a 3D bar frame by the direct stiffness method, with six
' freedoms per node. resolution calls the steps in a fixed order: local stiffness and mass
' matrices per bar, rotation to global axes, assembly, removal of blocked freedoms and inversion.
' It then builds load vectors, displacements, end forces, reactions and stresses, with an optional
' modal analysis and the downstream checks. Matrix helpers return results through shared variables
' such as matrice_multipliee, matrice_transposee and matrice_inversee, and
' récupération_noeuds_barre sets noeud1 and noeud2, so each result is read right after its call.
' Several methods rebuild the reduced numbering (node order, DX to RZ, blocked freedoms skipped)
' on their own, and they must agree.
Imports System.Math

Module Solveur
    ''' <summary>
    ''' Row index, in the shrinking global matrices, of the freedom that suppression_blocage_matrice
    ''' examines next. It moves forward by one for each free freedom. It stays put when a blocked
    ''' one is removed, because the next freedom has just been shifted into that row. It starts at 1
    ''' because the matrices are used from index 1, and resolution sets it back to 1 at the end so
    ''' that a later run starts from the top again.
    ''' </summary>
    Dim position_suppression As Integer = 1 'Sert pour supprimer les ddls bloqués

    ''' <summary>
    ''' Runs the whole analysis, and the order matters. Unknowns must be counted before the matrices
    ''' are reduced, every per-bar matrix must exist before assembly, and all result steps rely on
    ''' the inverse produced by the stiffness inversion. When inversion_reussie is not 1, no step
    ''' after the inversion runs and calcul_effectue is set to False.
    ''' </summary>
    Public Sub resolution()
        Dim temps_avant_calcul As DateTime, temps_apres_calcul As DateTime, temps_calcul As TimeSpan

        ' The reported time runs from here to the last check call of a successful solve, so it
        ' includes every progress-bar update along the way.
        temps_avant_calcul = Now()

        'Calcul du nombre d'inconnues
        calcul_nombre_inconnues()


        'Redimensionnement des variables
        ReDim matrice_raideur_elementaire_local(nombre_barres)
        ' One slot per bar position, 1 to nombre_barres. ReDim without Preserve allocates new
        ' arrays, so the matrices of a previous run are discarded, and each slot later receives
        ' its own 12x12 array.
        ReDim matrice_masse_elementaire_local(nombre_barres)
        ReDim matrice_raideur_elementaire_global(nombre_barres)
        ReDim matrice_masse_elementaire_global(nombre_barres)
        ReDim matrice_changement_repere(nombre_barres)


        Dim i As Integer
        Accueil.ProgressBar_Calcul.Value = 0
        Accueil.ProgressBar_Calcul.Maximum = nombre_barres
        Accueil.Label_info_calcul.Text = "Calcul matrices élémentaires..."
        ' For each bar the local matrices are built first, because
        ' calcul_matrice_elementaire_global rotates the arrays that the local step has just stored
        ' in the per-bar slots.
        For i = 1 To nombre_barres
            Accueil.ProgressBar_Calcul.Value = i
            'Calcul des matrices élémentaires ( et raideur et masse) dans le repère local
            calcul_matrice_elementaire_local(i)
            'Calcul des matrices élémentaires dans le repère global
            calcul_matrice_elementaire_global(i)
        Next i

        'Calculs matrices globales 
        calcul_matrice_global()
        Accueil.Label_info_calcul.Text = "Inversion matrice..."
        ' inversion_matrice reports through shared state. inversion_reussie tells whether it
        ' succeeded, and matrice_inversee holds the inverse that calcul_deplacements_rotations
        ' multiplies by each load vector. The matrix is already reduced to nombre_inconnues rows
        ' at this point.
        inversion_matrice(matrice_raideur_global)

        If inversion_reussie = 1 Then
            'Calculs des vecteurs chargements
            calcul_vecteurs_chargements()

            'Calcul des déplacements et rotations
            calcul_deplacements_rotations()

            'Calcul des efforts et moments
            calcul_efforts_moments()

            'Calcul des réactions
            calcul_réactions()

            'Calcul des contraintes
            calcul_contraintes()

            ' calcul_modale calls inversion_matrice twice and reads its results from
            ' matrice_inversee, so every static step that needs the stiffness inverse has to run
            ' before it.
            If analyse_modale Then
                calcul_modale()
            End If

            'Calcul des ancrages
            Accueil.Label_info_calcul.Text = "Calcul des ancrages et assemblages..."

            ' calcul_ancrages and calcul_assemblages run on every successful solve.
            ' calcul_platines and calcul_chevilles run only when activation_code is not "aucun",
            ' which is also the condition for the ratio checks in calcul_contraintes and
            ' calcul_deplacements_rotations.
            Call Garsavik.Calcul_Ancrage.calcul_ancrages()
            Call Garsavik.Calcul_Assemblage.calcul_assemblages()
            If Not activation_code = "aucun" Then
                Accueil.Label_info_calcul.Text = "Calcul des chevilles et platines..."
                Call Garsavik.Calcul_Platine.calcul_platines()
                Call Garsavik.Calcul_Cheville.calcul_chevilles()
            End If
            ' calcul_effectue becomes True only on this path; the failure branch sets it to False.
            calcul_effectue = True

            temps_apres_calcul = Now()
            temps_calcul = temps_apres_calcul - temps_avant_calcul

            Garsavik.Résultats_Déplacements.Close()
            Garsavik.Résultats_efforts.Close()
            Garsavik.Résultats_Réactions.Close()
            Garsavik.Résultats_Contraintes.Close()
            Garsavik.Résultats_Modale.Close()

            ' With a code active and outside qualification mode, the ratio maxima are gathered
            ' before the summary is shown. In qualification mode neither branch shows a message
            ' box, so the run ends without user interaction.
            If Not activation_code = "aucun" And Not qualification Then
                calcul_ratio_max()
                MsgBox("Le calcul a été effectué en " & temps_calcul.ToString & vbLf & _
                       "Le ratio max des contraintes est égal à " & Format(ratio_max_contraintes, "0.00") & vbLf & _
                       "Le ratio max des platines est égal à " & Format(ratio_max_platines, "0.00") & vbLf & _
                       "Le ratio max des chevilles est égal à " & Format(ratio_max_chevilles, "0.00") & vbLf & _
                       "Le ratio max des assemblages est égal à " & Format(ratio_max_assemblages, "0.00"))
            Else
                Accueil.Label_info_calcul.Text = "Calcul terminé."
                If Not qualification Then
                    MsgBox("Le calcul a été effectué en " & temps_calcul.ToString)
                End If

            End If


        Else
            ' Failure path: the result steps did not run, so the result arrays are left as they
            ' were before this run.
            calcul_effectue = False
            Accueil.Label_info_calcul.Text = ""
            MsgBox("Calcul impossible car matrice non inversible. Vérifiez vos conditions limites.")
        End If

        ' Reset on both paths. calcul_matrice_global moved it forward once per free freedom, so
        ' after a full sweep it stands at nombre_inconnues + 1.
        position_suppression = 1
        Accueil.ProgressBar_Calcul.Visible = False
        Accueil.Label_info_calcul.Visible = False
    End Sub

    ''' <summary>
    ''' Counts the size of the reduced system and the number of support nodes. nombre_inconnues
    ''' starts at six per node and loses one per blocked freedom. nombre_noeuds_bloques counts nodes
    ''' with at least one blocked freedom or a non-zero spring stiffness. calcul_réactions and
    ''' calcul_ratio_max repeat this same test, so their reaction slots line up one to one with this
    ''' count.
    ''' </summary>
    Private Sub calcul_nombre_inconnues()
        nombre_inconnues = 6 * nombre_noeuds
        nombre_noeuds_bloques = 0
        Dim indice_noeud As Integer
        Accueil.ProgressBar_Calcul.Value = 0
        Accueil.ProgressBar_Calcul.Maximum = nombre_noeuds
        Accueil.Label_info_calcul.Text = "Calcul nombre inconnues..."

        ' Example: three nodes, the first fully blocked and the third with only DZ blocked plus a
        ' spring RaideurRX, give 18 − 6 − 1 = 11 unknowns and two support nodes. A node with only
        ' a spring adds to the support count without reducing the unknowns.
        For indice_noeud = 1 To nombre_noeuds
            Accueil.ProgressBar_Calcul.Value = indice_noeud
            If données_noeuds(indice_noeud).BlocageDX Then nombre_inconnues = nombre_inconnues - 1
            If données_noeuds(indice_noeud).BlocageDY Then nombre_inconnues = nombre_inconnues - 1
            If données_noeuds(indice_noeud).BlocageDZ Then nombre_inconnues = nombre_inconnues - 1
            If données_noeuds(indice_noeud).BlocageRX Then nombre_inconnues = nombre_inconnues - 1
            If données_noeuds(indice_noeud).BlocageRY Then nombre_inconnues = nombre_inconnues - 1
            If données_noeuds(indice_noeud).BlocageRZ Then nombre_inconnues = nombre_inconnues - 1

            'Recherche si noeud bloqué
            If données_noeuds(indice_noeud).BlocageDX Or _
                données_noeuds(indice_noeud).BlocageDY Or _
                données_noeuds(indice_noeud).BlocageDZ Or _
                données_noeuds(indice_noeud).BlocageRX Or _
                données_noeuds(indice_noeud).BlocageRY Or _
                données_noeuds(indice_noeud).BlocageRZ Or _
                données_noeuds(indice_noeud).RaideurDX <> 0 Or _
                données_noeuds(indice_noeud).RaideurDY <> 0 Or _
                données_noeuds(indice_noeud).RaideurDZ <> 0 Or _
                données_noeuds(indice_noeud).RaideurRX <> 0 Or _
                données_noeuds(indice_noeud).RaideurRY <> 0 Or _
                données_noeuds(indice_noeud).RaideurRZ <> 0 Then _
                nombre_noeuds_bloques = nombre_noeuds_bloques + 1
        Next indice_noeud
    End Sub


    ''' <summary>
    ''' Fills the 12x12 local stiffness and mass matrices of one bar. Rows 1 to 6 are the first end
    ''' (u, v, w translations, then rotations about u, v, w) and 7 to 12 the second end, the order
    ''' that assembly and the load routines also use. Only the upper triangle is written, and the
    ''' final loop mirrors it. Liaisons chooses the bending terms: "Enc-Enc" and "Art-Art" share one
    ''' set, "Art-Enc" and "Enc-Art" release one end's rotations, and any other value keeps only
    ''' axial and torsion stiffness.
    ''' </summary>
    Private Sub calcul_matrice_elementaire_local(ByVal indice As Integer)

        Dim longueur_barre As Double, PHIY As Double, PHIZ As Double, YOUNG As Double, CISAILLEMENT As Double, AX As Double, IY As Double, IZ As Double, J As Double, i As Integer, k As Integer
        Dim volum As Double

        longueur_barre = données_barres(indice).longueur
        YOUNG = données_barres(indice).YOUNG
        ' Shear modulus from Young's modulus and POISSON, G = E / (2(1 + ν)). For E = 210000 and ν
        ' = 0.3 this gives 210000 / 2.6 ≈ 80769.
        CISAILLEMENT = YOUNG / 2 / (1 + données_barres(indice).POISSON)
        AX = données_barres(indice).AX
        IY = données_barres(indice).IY
        IZ = données_barres(indice).IZ
        J = données_barres(indice).J
        volum = données_barres(indice).VOLUMIQUE
        'Calcul paramétres de cisaillement
        PHIY = IIf(energie_cisaillement = False, 0, 12 * YOUNG * données_barres(indice).IY / CISAILLEMENT / données_barres(indice).AZ / longueur_barre ^ 2)
        ' PHIY and PHIZ add shear deformation to bending: Φ = 12·E·I / (G·A·L²), pairing IY with
        ' AZ and IZ with AY. With energie_cisaillement off both are 0, and every (1 + Φ), (4 + Φ)
        ' or (2 − Φ) factor below falls back to the plain bending value. IIf evaluates both
        ' branches, so the quotient is computed even when it is then discarded.
        PHIZ = IIf(energie_cisaillement = False, 0, 12 * YOUNG * données_barres(indice).IZ / CISAILLEMENT / données_barres(indice).AY / longueur_barre ^ 2)

        'On stocke PHIY et PHIZ
        données_barres(indice).alphay = PHIY
        ' Stored on the bar because calcul_vecteurs_chargements_lineique reuses them for the end
        ' shears and moments of span loads on Art-Enc and Enc-Art bars.
        données_barres(indice).alphaz = PHIZ

        'Initialisation des matrices
        Dim matrice_raideur_local(12, 12) As Double
        ' Declared with upper bound 12, so indices 0 to 12 exist. Only 1 to 12 are used, and every
        ' entry not written below stays 0.
        Dim matrice_masse_local(12, 12) As Double

        'Passage des matrices à la structure de données
        matrice_raideur_elementaire_local(indice) = matrice_raideur_local
        ' Arrays are reference types, so the per-bar slots now point at these arrays, and the
        ' writes through matrice_raideur_elementaire_local(indice) below fill them.
        matrice_masse_elementaire_local(indice) = matrice_masse_local

        'On corrige Iy et Iz si liaison rotule
        If données_barres(indice).Liaisons = "Art-Art" Then
            ' For Art-Art bars the bending inertias are zeroed only in these local copies. The
            ' shared bending branch below then writes zeros, and the bar carries only axial force
            ' and torsion. The IY and IZ stored on the bar, and the PHIY and PHIZ already derived
            ' from them, stay unchanged.
            IY = 0
            IZ = 0
        End If

        'Remplissage des matrices
        matrice_raideur_elementaire_local(indice)(1, 1) = YOUNG * AX / longueur_barre
        ' The axial (1, 7) and torsion (4, 10) terms apply to every Liaisons value: E·A/L and
        ' G·J/L on the diagonal, and their negatives between the two ends.
        matrice_raideur_elementaire_local(indice)(1, 7) = -YOUNG * AX / longueur_barre
        matrice_raideur_elementaire_local(indice)(7, 7) = YOUNG * AX / longueur_barre
        matrice_raideur_elementaire_local(indice)(4, 4) = CISAILLEMENT * J / longueur_barre
        matrice_raideur_elementaire_local(indice)(4, 10) = -CISAILLEMENT * J / longueur_barre
        matrice_raideur_elementaire_local(indice)(10, 10) = CISAILLEMENT * J / longueur_barre

        ' Both ends take rotation. v couples with the rotation about w (rows 2, 6, 8, 12), and w
        ' couples with the rotation about v (rows 3, 5, 9, 11). The second plane carries the
        ' opposite sign on its translation–rotation terms.
        If données_barres(indice).Liaisons = "Enc-Enc" Or données_barres(indice).Liaisons = "Art-Art" Then
            '2 directions
            matrice_raideur_elementaire_local(indice)(2, 2) = 12 * YOUNG * IZ / longueur_barre ^ 3 / (1 + PHIZ)
            ' Worked value with Φ = 0: E = 210000, IZ = 1e6 and L = 1000 give (2, 2) =
            ' 12·210000·1e6 / 1000³ = 2520 and (2, 6) = 6·210000·1e6 / 1000² = 1260000.
            matrice_raideur_elementaire_local(indice)(2, 6) = 6 * YOUNG * IZ / longueur_barre ^ 2 / (1 + PHIZ)
            matrice_raideur_elementaire_local(indice)(2, 8) = -12 * YOUNG * IZ / longueur_barre ^ 3 / (1 + PHIZ)
            matrice_raideur_elementaire_local(indice)(2, 12) = 6 * YOUNG * IZ / longueur_barre ^ 2 / (1 + PHIZ)

            matrice_raideur_elementaire_local(indice)(3, 3) = 12 * YOUNG * IY / longueur_barre ^ 3 / (1 + PHIY)
            matrice_raideur_elementaire_local(indice)(3, 5) = -6 * YOUNG * IY / longueur_barre ^ 2 / (1 + PHIY)
            matrice_raideur_elementaire_local(indice)(3, 9) = -12 * YOUNG * IY / longueur_barre ^ 3 / (1 + PHIY)
            matrice_raideur_elementaire_local(indice)(3, 11) = -6 * YOUNG * IY / longueur_barre ^ 2 / (1 + PHIY)
            ' Rotation terms are (4 + Φ)/(1 + Φ)·E·I/L on the diagonal and (2 − Φ)/(1 + Φ)·E·I/L
            ' between ends, which is 4EI/L and 2EI/L when Φ = 0.
            matrice_raideur_elementaire_local(indice)(5, 5) = (4 + PHIY) * YOUNG * IY / longueur_barre / (1 + PHIY)
            matrice_raideur_elementaire_local(indice)(5, 9) = 6 * YOUNG * IY / longueur_barre ^ 2 / (1 + PHIY)
            matrice_raideur_elementaire_local(indice)(5, 11) = (2 - PHIY) * YOUNG * IY / longueur_barre / (1 + PHIY)
            matrice_raideur_elementaire_local(indice)(6, 6) = (4 + PHIZ) * YOUNG * IZ / longueur_barre / (1 + PHIZ)
            matrice_raideur_elementaire_local(indice)(6, 8) = -6 * YOUNG * IZ / longueur_barre ^ 2 / (1 + PHIZ)
            matrice_raideur_elementaire_local(indice)(6, 12) = (2 - PHIZ) * YOUNG * IZ / longueur_barre / (1 + PHIZ)
            matrice_raideur_elementaire_local(indice)(8, 8) = 12 * YOUNG * IZ / longueur_barre ^ 3 / (1 + PHIZ)
            matrice_raideur_elementaire_local(indice)(8, 12) = -6 * YOUNG * IZ / longueur_barre ^ 2 / (1 + PHIZ)
            matrice_raideur_elementaire_local(indice)(9, 9) = 12 * YOUNG * IY / longueur_barre ^ 3 / (1 + PHIY)
            matrice_raideur_elementaire_local(indice)(9, 11) = 6 * YOUNG * IY / longueur_barre ^ 2 / (1 + PHIY)
            matrice_raideur_elementaire_local(indice)(11, 11) = (4 + PHIY) * YOUNG * IY / longueur_barre / (1 + PHIY)
            matrice_raideur_elementaire_local(indice)(12, 12) = (4 + PHIZ) * YOUNG * IZ / longueur_barre / (1 + PHIZ)
        End If

        ' First end pinned: nothing is written in rows 5 and 6, so this bar gives no bending
        ' stiffness to its first node's rotations, and its couplings to them are set to 0. With Φ
        ' = 0 each 12/(4 + Φ) factor equals 3, giving 3EI/L³ for translations and 3EI/L² for the
        ' coupling with the second-end rotation. A rotation that no other bar or support holds
        ' leaves a zero row and column in the global matrix.
        If données_barres(indice).Liaisons = "Art-Enc" Then
            matrice_raideur_elementaire_local(indice)(2, 2) = 12 * YOUNG * IZ / longueur_barre ^ 3 / (4 + PHIZ)
            matrice_raideur_elementaire_local(indice)(2, 6) = 0
            matrice_raideur_elementaire_local(indice)(2, 8) = -12 * YOUNG * IZ / longueur_barre ^ 3 / (4 + PHIZ)
            matrice_raideur_elementaire_local(indice)(2, 12) = 12 * YOUNG * IZ / longueur_barre ^ 2 / (4 + PHIZ)

            matrice_raideur_elementaire_local(indice)(3, 3) = 12 * YOUNG * IY / longueur_barre ^ 3 / (4 + PHIY)
            matrice_raideur_elementaire_local(indice)(3, 5) = 0
            matrice_raideur_elementaire_local(indice)(3, 9) = -12 * YOUNG * IY / longueur_barre ^ 3 / (4 + PHIY)
            matrice_raideur_elementaire_local(indice)(3, 11) = -12 * YOUNG * IY / longueur_barre ^ 2 / (4 + PHIY)
            matrice_raideur_elementaire_local(indice)(8, 8) = 12 * YOUNG * IZ / longueur_barre ^ 3 / (4 + PHIZ)
            matrice_raideur_elementaire_local(indice)(8, 12) = -12 * YOUNG * IZ / longueur_barre ^ 2 / (4 + PHIZ)
            matrice_raideur_elementaire_local(indice)(9, 9) = 12 * YOUNG * IY / longueur_barre ^ 3 / (4 + PHIY)
            matrice_raideur_elementaire_local(indice)(9, 11) = 12 * YOUNG * IY / longueur_barre ^ 2 / (4 + PHIY)
            ' With Φ = 0, the second end's rotation terms are 3EI/L.
            matrice_raideur_elementaire_local(indice)(11, 11) = 12 * YOUNG * IY / longueur_barre / (4 + PHIY)
            matrice_raideur_elementaire_local(indice)(12, 12) = 12 * YOUNG * IZ / longueur_barre / (4 + PHIZ)

        End If

        ' Mirror of Art-Enc with the second end pinned. Rows 11 and 12 get no entries and the
        ' couplings into them are 0, while the first-end rotations receive 3EI/L when Φ = 0.
        If données_barres(indice).Liaisons = "Enc-Art" Then
            matrice_raideur_elementaire_local(indice)(2, 2) = 12 * YOUNG * IZ / longueur_barre ^ 3 / (4 + PHIZ)
            matrice_raideur_elementaire_local(indice)(2, 6) = 12 * YOUNG * IZ / longueur_barre ^ 2 / (4 + PHIZ)
            matrice_raideur_elementaire_local(indice)(2, 8) = -12 * YOUNG * IZ / longueur_barre ^ 3 / (4 + PHIZ)
            matrice_raideur_elementaire_local(indice)(2, 12) = 0

            matrice_raideur_elementaire_local(indice)(3, 3) = 12 * YOUNG * IY / longueur_barre ^ 3 / (4 + PHIY)
            matrice_raideur_elementaire_local(indice)(3, 5) = -12 * YOUNG * IY / longueur_barre ^ 2 / (4 + PHIY)
            matrice_raideur_elementaire_local(indice)(3, 9) = -12 * YOUNG * IY / longueur_barre ^ 3 / (4 + PHIY)
            matrice_raideur_elementaire_local(indice)(3, 11) = 0
            matrice_raideur_elementaire_local(indice)(5, 5) = 12 * YOUNG * IY / longueur_barre / (4 + PHIY)
            matrice_raideur_elementaire_local(indice)(5, 9) = 12 * YOUNG * IY / longueur_barre ^ 2 / (4 + PHIY)
            matrice_raideur_elementaire_local(indice)(5, 11) = 0
            matrice_raideur_elementaire_local(indice)(6, 6) = 12 * YOUNG * IZ / longueur_barre / (4 + PHIZ)
            matrice_raideur_elementaire_local(indice)(6, 8) = -12 * YOUNG * IZ / longueur_barre ^ 2 / (4 + PHIZ)
            matrice_raideur_elementaire_local(indice)(6, 12) = 0
            matrice_raideur_elementaire_local(indice)(8, 8) = 12 * YOUNG * IZ / longueur_barre ^ 3 / (4 + PHIZ)
            matrice_raideur_elementaire_local(indice)(8, 12) = 0
            matrice_raideur_elementaire_local(indice)(9, 9) = 12 * YOUNG * IY / longueur_barre ^ 3 / (4 + PHIY)
            matrice_raideur_elementaire_local(indice)(9, 11) = 0
        End If

        'Calcul matrice masse locale
        matrice_masse_elementaire_local(indice)(1, 1) = (1 / 3) * volum * AX * longueur_barre
        matrice_masse_elementaire_local(indice)(1, 7) = (1 / 6) * volum * AX * longueur_barre
        matrice_masse_elementaire_local(indice)(7, 7) = (1 / 3) * volum * AX * longueur_barre


        ' Transverse, rotational and torsional mass terms are written only for Enc-Enc bars. A bar
        ' with any other Liaisons value keeps just the axial mass above, so its rotation rows in
        ' this element mass matrix stay zero.
        If données_barres(indice).Liaisons = "Enc-Enc" Then


            ' 26/70 equals 13/35. Translation terms scale with L, and translation–rotation
            ' couplings with L².
            matrice_masse_elementaire_local(indice)(2, 2) = (26 / 70) * volum * AX * longueur_barre
            matrice_masse_elementaire_local(indice)(2, 6) = (11 / 210) * volum * AX * longueur_barre ^ 2
            matrice_masse_elementaire_local(indice)(2, 8) = (9 / 70) * volum * AX * longueur_barre
            matrice_masse_elementaire_local(indice)(2, 12) = -(13 / 420) * volum * AX * longueur_barre ^ 2
            matrice_masse_elementaire_local(indice)(3, 3) = (26 / 70) * volum * AX * longueur_barre
            matrice_masse_elementaire_local(indice)(3, 5) = -(11 / 210) * volum * AX * longueur_barre ^ 2
            matrice_masse_elementaire_local(indice)(3, 9) = (9 / 70) * volum * AX * longueur_barre
            matrice_masse_elementaire_local(indice)(3, 11) = (13 / 420) * volum * AX * longueur_barre ^ 2
            ' Torsional mass uses IY + IZ as the polar inertia. These are the unmodified values,
            ' because Art-Art bars never reach this branch.
            matrice_masse_elementaire_local(indice)(4, 4) = (IY + IZ) * volum * longueur_barre / 3
            matrice_masse_elementaire_local(indice)(4, 10) = (IY + IZ) * volum * longueur_barre / 6
            ' Rotational inertia terms scale with L³: L³/105 on the diagonal and −L³/140 between
            ' ends.
            matrice_masse_elementaire_local(indice)(5, 5) = volum * AX * longueur_barre ^ 3 / 105
            matrice_masse_elementaire_local(indice)(5, 9) = -13 * volum * AX * longueur_barre ^ 2 / 420
            matrice_masse_elementaire_local(indice)(5, 11) = -volum * AX * longueur_barre ^ 3 / 140
            matrice_masse_elementaire_local(indice)(6, 6) = volum * AX * longueur_barre ^ 3 / 105
            matrice_masse_elementaire_local(indice)(6, 8) = 13 * volum * AX * longueur_barre ^ 2 / 420
            matrice_masse_elementaire_local(indice)(6, 12) = -volum * AX * longueur_barre ^ 3 / 140
            matrice_masse_elementaire_local(indice)(8, 8) = (26 / 70) * volum * AX * longueur_barre
            matrice_masse_elementaire_local(indice)(8, 12) = -(11 / 210) * volum * AX * longueur_barre ^ 2
            matrice_masse_elementaire_local(indice)(9, 9) = (26 / 70) * volum * AX * longueur_barre
            matrice_masse_elementaire_local(indice)(9, 11) = (11 / 210) * volum * AX * longueur_barre ^ 2
            matrice_masse_elementaire_local(indice)(10, 10) = (IY + IZ) * volum * longueur_barre / 3
            matrice_masse_elementaire_local(indice)(11, 11) = volum * AX * longueur_barre ^ 3 / 105
            matrice_masse_elementaire_local(indice)(12, 12) = volum * AX * longueur_barre ^ 3 / 105

        End If

        'Réplication des matrices
        For i = 1 To 12
            ' Mirrors the upper triangle into the lower one for both matrices, so entry (i, k)
            ' with k < i takes (k, i). Anything written below the diagonal earlier would be
            ' overwritten here, so only the upper triangle may be filled.
            For k = 1 To i - 1
                matrice_raideur_elementaire_local(indice)(i, k) = matrice_raideur_elementaire_local(indice)(k, i)
                matrice_masse_elementaire_local(indice)(i, k) = matrice_masse_elementaire_local(indice)(k, i)
            Next
        Next

    End Sub

    ''' <summary>
    ''' Finds the array positions, not the numbers, of a bar's two nodes and leaves them in the
    ''' shared noeud1 and noeud2. Callers read them right after the call. calcul_matrice_global also
    ''' shifts them down by one to form row offsets. The scan covers every array position from 0.
    ''' </summary>
    Public Sub récupération_noeuds_barre(ByVal numéro_barre As Integer)
        Dim i As Integer

        ' -1 marks a node not found yet, and it also drives the early exit below.
        noeud1 = -1 : noeud2 = -1

        ' If CInt cannot convert the bar's Noeud1 or Noeud2, the exception ends the scan quietly.
        ' noeud1 and noeud2 then keep whatever was found so far, or -1.
        Try
            For i = 0 To données_noeuds.Length - 1
                If données_noeuds(i).Numero = CInt(données_barres(numéro_barre).Noeud1) Then
                    noeud1 = i
                ElseIf données_noeuds(i).Numero = CInt(données_barres(numéro_barre).Noeud2) Then
                    noeud2 = i
                End If

                'S'il a trouvé les deux noeuds, alors pas besoin de boucler plus
                If noeud1 <> -1 And noeud2 <> -1 Then Exit For
            Next
        Catch err As InvalidCastException

        End Try

    End Sub

    ''' <summary>
    ''' Builds one bar's rotation matrix, stores it in matrice_changement_repere, and turns the
    ''' bar's local stiffness and mass matrices into global ones with changement_repere. Its rows
    ''' hold the local axes u, v, w in global components. Multiplying a global 12-vector by it
    ''' yields local components, and its transpose goes back to global axes. calcul_efforts_moments,
    ''' the load routines and calcul_réactions rely on that.
    ''' </summary>
    Private Sub calcul_matrice_elementaire_global(ByVal indice As Integer)

        ' This local array shares its name with the shared matrice_transposee and hides it inside
        ' this method. It holds the rotation matrix itself, not a transpose.
        Dim matrice_transposee(12, 12) As Double
        Dim i As Integer

        'On passe les modules dans la matrice de transposition
        For i = 1 To 10 Step 3
            ' i takes the values 1, 4, 7 and 10, filling four identical 3x3 blocks on the diagonal
            ' for the two ends' translations and rotations. Example: a bar with u = (0, 0, 1) has
            ' a local axial displacement equal to the global DZ.
            matrice_transposee(i, i) = données_barres(indice).u.X
            matrice_transposee(i, i + 1) = données_barres(indice).u.Y
            matrice_transposee(i, i + 2) = données_barres(indice).u.Z
            matrice_transposee(i + 1, i) = données_barres(indice).v.X
            matrice_transposee(i + 1, i + 1) = données_barres(indice).v.Y
            matrice_transposee(i + 1, i + 2) = données_barres(indice).v.Z
            matrice_transposee(i + 2, i) = données_barres(indice).w.X
            matrice_transposee(i + 2, i + 1) = données_barres(indice).w.Y
            matrice_transposee(i + 2, i + 2) = données_barres(indice).w.Z
        Next

        'On stocke matrice_transposee dans tableau
        matrice_changement_repere(indice) = matrice_transposee

        ' changement_repere leaves its result in matrice_changee_repere. That result is stored for
        ' this bar before the mass matrix goes through the same call.
        changement_repere(matrice_changement_repere(indice), matrice_raideur_elementaire_local(indice))

        matrice_raideur_elementaire_global(indice) = matrice_changee_repere

        changement_repere(matrice_changement_repere(indice), matrice_masse_elementaire_local(indice))

        matrice_masse_elementaire_global(indice) = matrice_changee_repere


    End Sub

    ''' <summary>
    ''' Assembles the full 6·nombre_noeuds global stiffness and mass matrices from the per-bar
    ''' global matrices. It then adds spring supports, removes every blocked freedom by shifting
    ''' rows and columns, and keeps the leading nombre_inconnues square. Before reduction, node
    ''' position k owns rows 6(k−1)+1 to 6k.
    ''' </summary>
    Private Sub calcul_matrice_global()

        ' New zero matrices on each run. Index 0 exists, but the assembly writes from 1.
        ReDim matrice_raideur_global(6 * nombre_noeuds, 6 * nombre_noeuds)
        ReDim matrice_masse_global(6 * nombre_noeuds, 6 * nombre_noeuds)

        Dim i As Integer, j As Integer, indice_barre As Integer
        Accueil.ProgressBar_Calcul.Value = 0
        Accueil.ProgressBar_Calcul.Maximum = nombre_barres
        Accueil.Label_info_calcul.Text = "Calcul matrice global..."

        'Remplissage  par assemblage de la matrice global
        For indice_barre = 1 To nombre_barres
            Accueil.ProgressBar_Calcul.Value = indice_barre
            récupération_noeuds_barre(indice_barre)
            ' Turns positions into zero-based offsets. A bar between positions 2 and 5 adds into
            ' rows and columns 7–12 and 25–30. noeud1 and noeud2 are shared, so this shift lasts
            ' only until the next récupération_noeuds_barre call.
            noeud1 = noeud1 - 1 : noeud2 = noeud2 - 1
            ' The four 6x6 blocks (end 1–end 1, end 2–end 2 and the two couplings) are added
            ' rather than assigned, so bars meeting at a node sum their stiffness and mass there.
            For i = 1 To 6
                For j = 1 To 6
                    matrice_raideur_global(6 * noeud1 + i, 6 * noeud1 + j) = matrice_raideur_global(6 * noeud1 + i, 6 * noeud1 + j) + matrice_raideur_elementaire_global(indice_barre)(i, j)
                    matrice_raideur_global(6 * noeud2 + i, 6 * noeud2 + j) = matrice_raideur_global(6 * noeud2 + i, 6 * noeud2 + j) + matrice_raideur_elementaire_global(indice_barre)(6 + i, 6 + j)
                    matrice_raideur_global(6 * noeud1 + i, 6 * noeud2 + j) = matrice_raideur_global(6 * noeud1 + i, 6 * noeud2 + j) + matrice_raideur_elementaire_global(indice_barre)(i, 6 + j)
                    matrice_raideur_global(6 * noeud2 + i, 6 * noeud1 + j) = matrice_raideur_global(6 * noeud2 + i, 6 * noeud1 + j) + matrice_raideur_elementaire_global(indice_barre)(6 + i, j)

                    matrice_masse_global(6 * noeud1 + i, 6 * noeud1 + j) = matrice_masse_global(6 * noeud1 + i, 6 * noeud1 + j) + matrice_masse_elementaire_global(indice_barre)(i, j)
                    matrice_masse_global(6 * noeud2 + i, 6 * noeud2 + j) = matrice_masse_global(6 * noeud2 + i, 6 * noeud2 + j) + matrice_masse_elementaire_global(indice_barre)(6 + i, 6 + j)
                    matrice_masse_global(6 * noeud1 + i, 6 * noeud2 + j) = matrice_masse_global(6 * noeud1 + i, 6 * noeud2 + j) + matrice_masse_elementaire_global(indice_barre)(i, 6 + j)
                    matrice_masse_global(6 * noeud2 + i, 6 * noeud1 + j) = matrice_masse_global(6 * noeud2 + i, 6 * noeud1 + j) + matrice_masse_elementaire_global(indice_barre)(6 + i, j)
                Next
            Next
        Next

        'on ajoute les appuis élastiques
        appuis_elastiques()

        ' Springs were added while the full numbering 6(k−1)+d still held, before any row moves. A
        ' freedom that is both blocked and sprung loses its spring term along with its removed
        ' row.
        Accueil.ProgressBar_Calcul.Value = 0
        Accueil.ProgressBar_Calcul.Maximum = nombre_noeuds
        Accueil.Label_info_calcul.Text = "Suppression blocage matrice..."

        ' Freedoms are visited in node order, then in DX, DY, DZ, RX, RY, RZ order.
        ' calcul_vecteurs_chargements_nodal and calcul_deplacements_rotations assume exactly this
        ' order when they count blocked freedoms to find a reduced position.
        For i = 1 To nombre_noeuds
            Accueil.ProgressBar_Calcul.Value = i
            suppression_blocage_matrice(données_noeuds(i).BlocageDX)
            suppression_blocage_matrice(données_noeuds(i).BlocageDY)
            suppression_blocage_matrice(données_noeuds(i).BlocageDZ)
            suppression_blocage_matrice(données_noeuds(i).BlocageRX)
            suppression_blocage_matrice(données_noeuds(i).BlocageRY)
            suppression_blocage_matrice(données_noeuds(i).BlocageRZ)
        Next i

        ' After the removals, the free freedoms sit in order in rows and columns 1 to
        ' nombre_inconnues. The trailing rows hold stale copies and are dropped by copying only
        ' the leading square.
        Dim matrice_raideur_global_tmp(nombre_inconnues, nombre_inconnues) As Double
        Dim matrice_masse_global_tmp(nombre_inconnues, nombre_inconnues) As Double

        For i = 1 To nombre_inconnues
            For j = 1 To nombre_inconnues
                matrice_raideur_global_tmp(i, j) = matrice_raideur_global(i, j)
                matrice_masse_global_tmp(i, j) = matrice_masse_global(i, j)
            Next
        Next
        ReDim matrice_raideur_global(nombre_inconnues, nombre_inconnues)
        ReDim matrice_masse_global(nombre_inconnues, nombre_inconnues)
        ' The shared names now refer to the reduced arrays, which inversion_matrice and
        ' calcul_modale use.
        matrice_raideur_global = matrice_raideur_global_tmp
        matrice_masse_global = matrice_masse_global_tmp
    End Sub

    ''' <summary>
    ''' Handles one freedom in the sweep started by calcul_matrice_global. When the freedom is
    ''' blocked, every row below position_suppression moves up one and every column right of it
    ''' moves left one, in both matrices, so the freedom disappears and the next one takes its
    ''' place. When it is free, position_suppression simply moves forward. Example: a first node
    ''' with DX and DY blocked removes row 1 twice, so the original DZ ends up in row 1, and
    ''' position_suppression becomes 2 after it.
    ''' </summary>
    Private Sub suppression_blocage_matrice(ByVal blocage As Boolean)
        Dim ii As Integer, ij As Integer
        ' The matrices keep their full size during the sweep, so each shift runs over the whole
        ' original 6·nombre_noeuds range, and each removal costs about that size squared.
        Dim taille As Integer = UBound(matrice_raideur_global, 1)
        If blocage Then

            ' Rows first, then columns. The last row and column keep their old contents, which lie
            ' beyond nombre_inconnues once the sweep ends.
            For ii = position_suppression To taille - 1
                For ij = 1 To taille
                    matrice_raideur_global(ii, ij) = matrice_raideur_global(ii + 1, ij)
                    matrice_masse_global(ii, ij) = matrice_masse_global(ii + 1, ij)
                Next
            Next

            For ii = 1 To taille
                For ij = position_suppression To taille - 1
                    matrice_raideur_global(ii, ij) = matrice_raideur_global(ii, ij + 1)
                    matrice_masse_global(ii, ij) = matrice_masse_global(ii, ij + 1)
                Next
            Next

        Else
            position_suppression = position_suppression + 1
        End If
    End Sub

    ''' <summary>
    ''' Adds each node's non-zero spring stiffnesses to the diagonal term of the matching freedom,
    ''' using full numbering: freedom d of position k sits at 6(k−1)+d. Springs change only the
    ''' stiffness matrix, not the mass matrix.
    ''' </summary>
    Private Sub appuis_elastiques()
        Dim indice_noeud As Integer, ii As Integer, ij As Integer
        For indice_noeud = 1 To nombre_noeuds
            ' The Double stiffness is used as a condition, which Visual Basic converts to True for
            ' any non-zero value, so a zero stiffness means no spring.
            If données_noeuds(indice_noeud).RaideurDX Then
                ii = 6 * (indice_noeud - 1) + 1 : ij = 6 * (indice_noeud - 1) + 1
                matrice_raideur_global(ii, ij) = matrice_raideur_global(ii, ij) + données_noeuds(indice_noeud).RaideurDX
            End If

            If données_noeuds(indice_noeud).RaideurDY Then
                ii = 6 * (indice_noeud - 1) + 2 : ij = 6 * (indice_noeud - 1) + 2
                matrice_raideur_global(ii, ij) = matrice_raideur_global(ii, ij) + données_noeuds(indice_noeud).RaideurDY
            End If

            If données_noeuds(indice_noeud).RaideurDZ Then
                ii = 6 * (indice_noeud - 1) + 3 : ij = 6 * (indice_noeud - 1) + 3
                matrice_raideur_global(ii, ij) = matrice_raideur_global(ii, ij) + données_noeuds(indice_noeud).RaideurDZ
            End If

            If données_noeuds(indice_noeud).RaideurRX Then
                ii = 6 * (indice_noeud - 1) + 4 : ij = 6 * (indice_noeud - 1) + 4
                matrice_raideur_global(ii, ij) = matrice_raideur_global(ii, ij) + données_noeuds(indice_noeud).RaideurRX
            End If

            If données_noeuds(indice_noeud).RaideurRY Then
                ii = 6 * (indice_noeud - 1) + 5 : ij = 6 * (indice_noeud - 1) + 5
                matrice_raideur_global(ii, ij) = matrice_raideur_global(ii, ij) + données_noeuds(indice_noeud).RaideurRY
            End If

            If données_noeuds(indice_noeud).RaideurRZ Then
                ii = 6 * (indice_noeud - 1) + 6 : ij = 6 * (indice_noeud - 1) + 6
                matrice_raideur_global(ii, ij) = matrice_raideur_global(ii, ij) + données_noeuds(indice_noeud).RaideurRZ
            End If
        Next indice_noeud

    End Sub

    ''' <summary>
    ''' Builds one reduced load vector per load case. For each case it walks the localisation
    ''' entries, finds the node or bar each one names, and lets the matching routine write that
    ''' element's contribution into vecteurs_chargements(i). It adds each contribution to a running
    ''' total, which finally replaces vecteurs_chargements(i). The span-load and thermal routines
    ''' also record fixed-end forces per bar end in efforts_charges, which calcul_efforts_moments
    ''' subtracts later.
    ''' </summary>
    Private Sub calcul_vecteurs_chargements()

        'Redimensionnement vecteurs chargements
        ReDim vecteurs_chargements(nombre_charges)
        ' efforts_charges(bar position, end 1 or 2, case) holds the local end forces and moments
        ' of span and thermal loads. Entries for bars without such a load stay zero.
        ReDim efforts_charges(nombre_barres, 2, nombre_charges)

        Dim i As Integer, j As Integer, k As Integer, m As Integer
        Dim efforts_charges_structures(nombre_inconnues, 1) As Double
        Accueil.ProgressBar_Calcul.Value = 0
        Accueil.ProgressBar_Calcul.Maximum = nombre_charges
        Accueil.Label_info_calcul.Text = "Calcul vecteur chargements..."
        'Pour chaque cas de charges
        For i = 1 To nombre_charges
            ' The case total is reallocated by the ReDim below for each case, so the array stored
            ' at the end of one case is not reused for the next.
            Accueil.ProgressBar_Calcul.Value = i
            'on redimensionnne effort charge structure
            ReDim efforts_charges_structures(nombre_inconnues, 1)
            'Pour chaque noeud et barre
            For j = 1 To Math.Max(nombre_noeuds, nombre_barres)
                ' localisation(i, j) holds the number of a loaded node or bar, and a zero entry is
                ' skipped. j runs up to the larger of the node and bar counts so that either kind
                ' of list fits.
                If localisation(i, j) Then
                    'Récupération de la ième barre ou du ième noeud
                    k = 1

                    ' Nodal loads look the number up among node positions; every other type looks
                    ' it up among bar positions. When nothing matches, k ends one past the count.
                    If données_charges(i).Type = "Nodal" Then
                        While k <= nombre_noeuds And données_noeuds(k).Numero <> localisation(i, j)
                            k = k + 1
                        End While
                    End If
                    If Not données_charges(i).Type = "Nodal" Then
                        While k <= nombre_barres And données_barres(k).Numero <> localisation(i, j)
                            k = k + 1
                        End While
                    End If

                    'On lance le calcul du chargement correspondant
                    If données_charges(i).Type = "Nodal" Then calcul_vecteurs_chargements_nodal(i, k, données_charges(i).FX, données_charges(i).FY, données_charges(i).FZ, _
                            données_charges(i).MX, données_charges(i).MY, données_charges(i).MZ)
                    ' Span loads are given either in global axes ("Linéique") or already in the
                    ' bar's local axes ("Linéique local").
                    If données_charges(i).Type = "Linéique" Then calcul_vecteurs_chargements_lineique(i, k, données_charges(i).FX, données_charges(i).FY, données_charges(i).FZ, "global")
                    If données_charges(i).Type = "Linéique local" Then calcul_vecteurs_chargements_lineique(i, k, données_charges(i).FX, données_charges(i).FY, données_charges(i).FZ, "local")
                    ' For thermal loads, the case's FX is the factor passed on as alpha.
                    If données_charges(i).Type = "Dilatation thermique" Then calcul_vecteurs_chargements_thermique(i, k, données_charges(i).FX)
                    ' Acceleration: each component is multiplied by the bar's VOLUMIQUE·9.81·AX,
                    ' giving a global span load per unit length. FZ = −1 on a bar with
                    ' VOLUMIQUE·AX = 0.01 gives −0.0981 along Z.
                    If données_charges(i).Type = "Accélération" Then calcul_vecteurs_chargements_lineique(i, k, données_charges(i).FX * données_barres(k).VOLUMIQUE * 9.81 * données_barres(k).AX, données_charges(i).FY * données_barres(k).VOLUMIQUE * 9.81 * données_barres(k).AX, _
                                                   données_charges(i).FZ * données_barres(k).VOLUMIQUE * 9.81 * données_barres(k).AX, "global")

                    'on sauvegarde dans efforts_charges_structures
                    For m = 1 To nombre_inconnues
                        ' vecteurs_chargements(i) serves as scratch space. Each routine above
                        ' replaces it with the current element's contribution, which is added to
                        ' the case total here before the next element overwrites it.
                        efforts_charges_structures(m, 1) = efforts_charges_structures(m, 1) + vecteurs_chargements(i)(m, 1)
                    Next
                End If
            Next j

            'Sauvegarde du vecteur de chargement
            vecteurs_chargements(i) = efforts_charges_structures
        Next i
    End Sub

    ''' <summary>
    ''' Places a node's six load components into a new reduced vector and stores it as
    ''' vecteurs_chargements(charge), replacing what was there; noeud is an array position. The
    ''' node's first free freedom sits at 6(noeud−1)+1 minus the blocked freedoms of all earlier
    ''' positions. Each blocked freedom of this node then lowers the counter, so later components
    ''' still land on consecutive rows. Components on blocked freedoms are dropped, and moments are
    ''' multiplied by 1000.
    ''' </summary>
    Private Sub calcul_vecteurs_chargements_nodal(ByVal charge As Integer, ByVal noeud As Integer, ByVal fx As Double, ByVal fy As Double, ByVal fz As Double, ByVal mx As Double, ByVal my As Double, ByVal mz As Double)
        Dim i As Integer, j As Integer, noeud_compteur As Integer
        Dim efforts_charges_structures(nombre_inconnues, 1) As Double
        'Vérification des blocages
        j = 0
        For i = 1 To noeud - 1
            If données_noeuds(i).BlocageDX Then j = j + 1
            If données_noeuds(i).BlocageDY Then j = j + 1
            If données_noeuds(i).BlocageDZ Then j = j + 1
            If données_noeuds(i).BlocageRX Then j = j + 1
            If données_noeuds(i).BlocageRY Then j = j + 1
            If données_noeuds(i).BlocageRZ Then j = j + 1
        Next
        ' Example: at position 2, after a first node with DX, DY and DZ blocked, the counter
        ' starts at 7 − 3 = 4. If DY of position 2 is blocked too, FX goes to row 4, the counter
        ' drops to 3, and FZ, MX, MY and MZ go to rows 5, 6, 7 and 8.
        noeud_compteur = 6 * (noeud - 1) + 1 - j

        ' A blocked freedom has no row, so the counter drops by one and the fixed offsets +1 to +5
        ' below still point at the next free rows.
        If fx <> 0 And Not données_noeuds(noeud).BlocageDX Then efforts_charges_structures(noeud_compteur, 1) = fx
        If données_noeuds(noeud).BlocageDX Then noeud_compteur = noeud_compteur - 1
        If fy <> 0 And Not données_noeuds(noeud).BlocageDY Then efforts_charges_structures(noeud_compteur + 1, 1) = fy
        If données_noeuds(noeud).BlocageDY Then noeud_compteur = noeud_compteur - 1
        If fz <> 0 And Not données_noeuds(noeud).BlocageDZ Then efforts_charges_structures(noeud_compteur + 2, 1) = fz
        If données_noeuds(noeud).BlocageDZ Then noeud_compteur = noeud_compteur - 1

        ' Moments are scaled by 1000 here. The span-load routine divides its fixed-end moments by
        ' 1000 before calling, so those come out at their original scale.
        If mx <> 0 And Not données_noeuds(noeud).BlocageRX Then efforts_charges_structures(noeud_compteur + 3, 1) = mx * 1000
        If données_noeuds(noeud).BlocageRX Then noeud_compteur = noeud_compteur - 1
        If my <> 0 And Not données_noeuds(noeud).BlocageRY Then efforts_charges_structures(noeud_compteur + 4, 1) = my * 1000
        If données_noeuds(noeud).BlocageRY Then noeud_compteur = noeud_compteur - 1
        ' RZ is the last freedom, so no counter update follows.
        If mz <> 0 And Not données_noeuds(noeud).BlocageRZ Then efforts_charges_structures(noeud_compteur + 5, 1) = mz * 1000

        'Sauvegarde du vecteur de chargement
        vecteurs_chargements(charge) = efforts_charges_structures
    End Sub

    ''' <summary>
    ''' Turns a uniform span load on one bar into equivalent end loads. The load is brought to local
    ''' axes if needed, and fixed-end shears and moments are chosen by the bar's Liaisons and
    ''' recorded in efforts_charges. They are then rotated back to global axes and split into each
    ''' node's reduced vector through calcul_vecteurs_chargements_nodal. The two partial vectors are
    ''' summed into vecteurs_chargements(charge).
    ''' </summary>
    Private Sub calcul_vecteurs_chargements_lineique(ByVal charge As Integer, ByVal barre As Integer, ByVal fx As Double, ByVal fy As Double, ByVal fz As Double, ByVal type As String)
        Dim ALPHAY As Double, ALPHAZ As Double, i As Integer
        Dim axl As Double, ayl As Double, azl As Double, longueur_charge As Double, IY As Double, IZ As Double, J As Double, longueur_barre As Double
        Dim efforts_charges_locaux(12, 1) As Double
        Dim efforts_cumules(nombre_inconnues, 1) As Double
        ''J'ajoute le facateur de correction

        J = données_barres(barre).J / 10000
        IY = données_barres(barre).IY / 10000
        IZ = données_barres(barre).IZ / 10000

        longueur_barre = données_barres(barre).longueur

        ' Shear factors stored by calcul_matrice_elementaire_local; both are 0 when shear
        ' deformation is off.
        ALPHAY = données_barres(barre).alphay
        ALPHAZ = données_barres(barre).alphaz

        'Calcul efforts induits dans le repère local
        efforts_charges_locaux(1, 1) = fx
        ' Only the first three entries are set, so the product below rotates (fx, fy, fz) into
        ' local axes. These entries are overwritten further down.
        efforts_charges_locaux(2, 1) = fy
        efforts_charges_locaux(3, 1) = fz

        'Calcul charge locale
        multiplication_matrice(matrice_changement_repere(barre), efforts_charges_locaux)
        ' For a global load, the local components come from the rotation product. A bar whose u
        ' axis is global Z sees a global FZ as an axial load.
        If type = "global" Then
            axl = matrice_multipliee(1, 1)
            ayl = matrice_multipliee(2, 1)
            azl = matrice_multipliee(3, 1)

        End If

        If type = "local" Then
            axl = fx
            ayl = fy
            azl = fz
        End If


        '------------------------------------
        'calcul efforts induits dans le repère local
        efforts_charges_locaux(1, 1) = axl * longueur_barre / 2
        ' The axial load splits evenly between the ends for every Liaisons value: L = 2 and axl =
        ' 10 give 10 at each end.
        efforts_charges_locaux(7, 1) = axl * longueur_barre / 2

        ' Bars with both ends alike take half of each transverse load at each end.
        If données_barres(barre).Liaisons = "Enc-Enc" Or données_barres(barre).Liaisons = "Art-Art" Then
            'suivant Y et Z
            efforts_charges_locaux(2, 1) = ayl * longueur_barre / 2
            efforts_charges_locaux(3, 1) = azl * longueur_barre / 2
            efforts_charges_locaux(8, 1) = ayl * longueur_barre / 2
            efforts_charges_locaux(9, 1) = azl * longueur_barre / 2
        End If

        ' One end pinned: the ends take (3 + α)/(4 + α) and (5 + α)/(4 + α) of wL/2. With α = 0, L
        ' = 2 and ayl = 10, that is 7.5 at the pinned first end and 12.5 at the second end.
        If données_barres(barre).Liaisons = "Art-Enc" Then

            'suivant Y et Z
            efforts_charges_locaux(2, 1) = ayl * longueur_barre / 2 * (3 + ALPHAZ) / (4 + ALPHAZ)
            efforts_charges_locaux(3, 1) = azl * longueur_barre / 2 * (3 + ALPHAY) / (4 + ALPHAY)
            efforts_charges_locaux(8, 1) = ayl * longueur_barre / 2 * (5 + ALPHAZ) / (4 + ALPHAZ)
            efforts_charges_locaux(9, 1) = azl * longueur_barre / 2 * (5 + ALPHAY) / (4 + ALPHAY)

        End If
        ' Mirror image: the first end holds rotation and takes the larger share.
        If données_barres(barre).Liaisons = "Enc-Art" Then


            'suivant Y et Z
            efforts_charges_locaux(2, 1) = ayl * longueur_barre / 2 * (5 + ALPHAZ) / (4 + ALPHAZ)
            efforts_charges_locaux(3, 1) = azl * longueur_barre / 2 * (5 + ALPHAY) / (4 + ALPHAY)
            efforts_charges_locaux(8, 1) = ayl * longueur_barre / 2 * (3 + ALPHAZ) / (4 + ALPHAZ)
            efforts_charges_locaux(9, 1) = azl * longueur_barre / 2 * (3 + ALPHAY) / (4 + ALPHAY)

        End If

        ' End moments are wL²/12, divided by 1000 to cancel the ×1000 in
        ' calcul_vecteurs_chargements_nodal; L = 2 and w = 10 give 40/12 ≈ 3.333 before that
        ' scaling. The v-direction load creates moments about w, and the w-direction load creates
        ' moments about v, with opposite sign patterns. Art-Art bars get no end moments.
        If données_barres(barre).Liaisons = "Enc-Enc" Then
            'suivant Y et Z
            efforts_charges_locaux(5, 1) = -azl * longueur_barre ^ 2 / 12 / 1000
            efforts_charges_locaux(6, 1) = ayl * longueur_barre ^ 2 / 12 / 1000
            efforts_charges_locaux(11, 1) = azl * longueur_barre ^ 2 / 12 / 1000
            efforts_charges_locaux(12, 1) = -ayl * longueur_barre ^ 2 / 12 / 1000
        End If
        ' Only the second end carries a moment, wL²/(2(4 + α)), which is wL²/8 = 5 for L = 2, w =
        ' 10 and α = 0.
        If données_barres(barre).Liaisons = "Art-Enc" Then
            'suivant Y et Z
            efforts_charges_locaux(11, 1) = azl * longueur_barre ^ 2 / 2 / (4 + ALPHAY) / 1000
            efforts_charges_locaux(12, 1) = -ayl * longueur_barre ^ 2 / 2 / (4 + ALPHAZ) / 1000
        End If
        ' Only the first end carries the moment.
        If données_barres(barre).Liaisons = "Enc-Art" Then

            'suivant Y et Z
            efforts_charges_locaux(5, 1) = -azl * longueur_barre ^ 2 / 2 / (4 + ALPHAY) / 1000
            efforts_charges_locaux(6, 1) = ayl * longueur_barre ^ 2 / 2 / (4 + ALPHAZ) / 1000
        End If

        '------------------------------------------
        'Sauvegarde moments réactions aux encastrements
        efforts_charges(barre, 1, charge).Fu = efforts_charges_locaux(1, 1)
        ' Stored in local axes. The ×1000 undoes the division above, so calcul_efforts_moments
        ' subtracts moments at the original scale.
        efforts_charges(barre, 1, charge).Fv = efforts_charges_locaux(2, 1)
        efforts_charges(barre, 1, charge).Fw = efforts_charges_locaux(3, 1)
        efforts_charges(barre, 1, charge).Mu = efforts_charges_locaux(4, 1) * 1000
        efforts_charges(barre, 1, charge).Mv = efforts_charges_locaux(5, 1) * 1000
        efforts_charges(barre, 1, charge).Mw = efforts_charges_locaux(6, 1) * 1000

        efforts_charges(barre, 2, charge).Fu = efforts_charges_locaux(7, 1)
        efforts_charges(barre, 2, charge).Fv = efforts_charges_locaux(8, 1)
        efforts_charges(barre, 2, charge).Fw = efforts_charges_locaux(9, 1)
        efforts_charges(barre, 2, charge).Mu = efforts_charges_locaux(10, 1) * 1000
        efforts_charges(barre, 2, charge).Mv = efforts_charges_locaux(11, 1) * 1000
        efforts_charges(barre, 2, charge).Mw = efforts_charges_locaux(12, 1) * 1000


        'Calcul des efforts induits dans le repère global
        transposition_matrice(matrice_changement_repere(barre))
        ' transposition_matrice leaves the transpose in the shared matrice_transposee. Multiplying
        ' by it takes the local end loads to global axes in matrice_multipliee.
        multiplication_matrice(matrice_transposee, efforts_charges_locaux)

        ' Fresh lookup of the bar's node positions, which calcul_vecteurs_chargements_nodal
        ' expects as array positions.
        récupération_noeuds_barre(barre)
        calcul_vecteurs_chargements_nodal(charge, noeud1, matrice_multipliee(1, 1), _
                                      matrice_multipliee(2, 1), matrice_multipliee(3, 1), _
                                      matrice_multipliee(4, 1), matrice_multipliee(5, 1), matrice_multipliee(6, 1))
        ' Each nodal call stores a new array in vecteurs_chargements(charge), so keeping a
        ' reference to the first node's vector here preserves it across the second call.
        efforts_cumules = vecteurs_chargements(charge)
        calcul_vecteurs_chargements_nodal(charge, noeud2, matrice_multipliee(7, 1), _
                                      matrice_multipliee(8, 1), matrice_multipliee(9, 1), _
                                      matrice_multipliee(10, 1), matrice_multipliee(11, 1), _
                                      matrice_multipliee(12, 1))

        'Sauvegarde du vecteur de chargement

        For i = 1 To nombre_inconnues
            ' Sum of both ends' reduced vectors, which calcul_vecteurs_chargements then adds into
            ' the case total.
            vecteurs_chargements(charge)(i, 1) = vecteurs_chargements(charge)(i, 1) + efforts_cumules(i, 1)
        Next
    End Sub

    ''' <summary>
    ''' Equivalent end forces of a thermal load: equal and opposite axial forces
    ''' YOUNG·AX·alpha/1000, recorded in efforts_charges and spread into the reduced vector the same
    ''' way as span loads. Example: YOUNG = 210000, AX = 1000 and alpha = 0.1 give −21000 at the
    ''' first end and +21000 at the second.
    ''' </summary>
    Private Sub calcul_vecteurs_chargements_thermique(ByVal charge As Integer, ByVal barre As Integer, ByVal alpha As Double)
        Dim efforts_charges_locaux(12, 1) As Double, i As Integer
        Dim efforts_cumules(nombre_inconnues, 1) As Double
        'Calcul efforts locaux traction/compression
        efforts_charges_locaux(1, 1) = -données_barres(barre).YOUNG * données_barres(barre).AX * alpha / 1000 'fournit Fx en N
        ' The second end takes the opposite force, so the pair balances along the bar.
        efforts_charges_locaux(7, 1) = -efforts_charges_locaux(1, 1) 'fournit Fx en N


        'Sauvegarde efforts de compression/traction
        efforts_charges(barre, 1, charge).Fu = efforts_charges_locaux(1, 1)
        ' Only Fu of each end is written here, so the other end-force entries of this bar and case
        ' are untouched.
        efforts_charges(barre, 2, charge).Fu = efforts_charges_locaux(7, 1)

        'Calcul des efforts induits dans le repère global
        transposition_matrice(matrice_changement_repere(barre))
        multiplication_matrice(matrice_transposee, efforts_charges_locaux)

        'je le cumule avec les eventuels efforts dus au reste de la charge type dilatation thermique
        récupération_noeuds_barre(barre)
        calcul_vecteurs_chargements_nodal(charge, noeud1, matrice_multipliee(1, 1), _
                                      matrice_multipliee(2, 1), matrice_multipliee(3, 1), _
                                      matrice_multipliee(4, 1), matrice_multipliee(5, 1), matrice_multipliee(6, 1))
        ' Same two-node sum as for span loads.
        efforts_cumules = vecteurs_chargements(charge)
        calcul_vecteurs_chargements_nodal(charge, noeud2, matrice_multipliee(7, 1), _
                                      matrice_multipliee(8, 1), matrice_multipliee(9, 1), _
                                      matrice_multipliee(10, 1), matrice_multipliee(11, 1), _
                                      matrice_multipliee(12, 1))

        'Sauvegarde du vecteur de chargement

        For i = 1 To nombre_inconnues
            vecteurs_chargements(charge)(i, 1) = vecteurs_chargements(charge)(i, 1) + efforts_cumules(i, 1)
        Next
    End Sub

    ''' <summary>
    ''' Solves every load case as K⁻¹·F and writes the displacements and rotations of each node
    ''' position into resultats_deplacements. It then builds each combination as a weighted sum of
    ''' cases or earlier combinations. Blocked freedoms are absent from the reduced vector and stay
    ''' 0.
    ''' </summary>
    Private Sub calcul_deplacements_rotations()
        'Redimensionnement du tableau de résultats
        ReDim resultats_deplacements(nombre_noeuds, nombre_charges + nombre_combis)
        Dim i As Integer, j As Integer, k As Integer, indice_noeud As Integer, indice_charge As Integer, nombre_dl_bloque_total As Integer, position_global As Integer
        Accueil.ProgressBar_Calcul.Value = 0
        Accueil.ProgressBar_Calcul.Maximum = nombre_charges
        Accueil.Label_info_calcul.Text = "Calcul déplacements et rotations..."
        'Boucle sur les charges
        For indice_charge = 1 To nombre_charges
            Accueil.ProgressBar_Calcul.Value = indice_charge
            ' The reduced displacement vector lands in matrice_multipliee and is read before the
            ' next product.
            multiplication_matrice(matrice_inversee, vecteurs_chargements(indice_charge))

            'Boucle sur les noeuds
            For indice_noeud = 1 To nombre_noeuds
                ' Cas holds the load case number, not its position.
                resultats_deplacements(indice_noeud, indice_charge).Noeud = données_noeuds(indice_noeud).Numero
                resultats_deplacements(indice_noeud, indice_charge).Cas = données_charges(indice_charge).Numero

                nombre_dl_bloque_total = 0

                ' Counts the blocked freedoms at all earlier positions. This rescans them for
                ' every node, so the cost grows with the square of the node count.
                For i = 1 To indice_noeud - 1
                    If données_noeuds(i).BlocageDX Then nombre_dl_bloque_total = nombre_dl_bloque_total + 1
                    If données_noeuds(i).BlocageDY Then nombre_dl_bloque_total = nombre_dl_bloque_total + 1
                    If données_noeuds(i).BlocageDZ Then nombre_dl_bloque_total = nombre_dl_bloque_total + 1
                    If données_noeuds(i).BlocageRX Then nombre_dl_bloque_total = nombre_dl_bloque_total + 1
                    If données_noeuds(i).BlocageRY Then nombre_dl_bloque_total = nombre_dl_bloque_total + 1
                    If données_noeuds(i).BlocageRZ Then nombre_dl_bloque_total = nombre_dl_bloque_total + 1
                Next i

                ' Same numbering as calcul_vecteurs_chargements_nodal: the first free freedom of
                ' this node, then one row further for each free freedom in DX to RZ order.
                position_global = 6 * (indice_noeud - 1) + 1 - nombre_dl_bloque_total

                If Not données_noeuds(indice_noeud).BlocageDX Then
                    resultats_deplacements(indice_noeud, indice_charge).DX = matrice_multipliee(position_global, 1)
                    position_global = position_global + 1
                End If
                If Not données_noeuds(indice_noeud).BlocageDY Then
                    resultats_deplacements(indice_noeud, indice_charge).DY = matrice_multipliee(position_global, 1)
                    position_global = position_global + 1
                End If
                If Not données_noeuds(indice_noeud).BlocageDZ Then
                    resultats_deplacements(indice_noeud, indice_charge).DZ = matrice_multipliee(position_global, 1)
                    position_global = position_global + 1
                End If
                If Not données_noeuds(indice_noeud).BlocageRX Then
                    resultats_deplacements(indice_noeud, indice_charge).RX = matrice_multipliee(position_global, 1)
                    position_global = position_global + 1
                End If
                If Not données_noeuds(indice_noeud).BlocageRY Then
                    resultats_deplacements(indice_noeud, indice_charge).RY = matrice_multipliee(position_global, 1)
                    position_global = position_global + 1
                End If
                If Not données_noeuds(indice_noeud).BlocageRZ Then
                    resultats_deplacements(indice_noeud, indice_charge).RZ = matrice_multipliee(position_global, 1)
                    position_global = position_global + 1
                End If

            Next indice_noeud
        Next indice_charge

        'Calcul déplacement des combis
        For indice_charge = nombre_charges + 1 To nombre_charges + nombre_combis
            ' In données_combis, column 1 holds the combination's number, and from column 3 onward
            ' come pairs of (case or combination number, factor) in columns j and j+1; empty cells
            ' are skipped. Example: a row with 101, …, 1, 1.35, 2, 1.5 gives 1.35·case 1 +
            ' 1.5·case 2.
            j = 3

            ' j stays below nombre_colonnes_dans_combis, so column j + 1 still exists.
            While j <= nombre_colonnes_dans_combis - 1

                If CStr(données_combis(indice_charge - nombre_charges, j)) <> "" Then
                    'récupération indice coeff
                    k = 1

                    While k <= nombre_charges

                        If données_charges(k).Numero = CInt(données_combis(indice_charge - nombre_charges, j)) Then Exit While
                        k = k + 1
                    End While

                    ' When the number is not a load case, the search moves to the combinations,
                    ' starting at the first one and stopping before the current one. A combination
                    ' can therefore reuse only combinations listed above it, whose results are
                    ' already complete.
                    If k > nombre_charges Then
                        While Not CInt(données_combis(indice_charge - nombre_charges, j)) = CInt(données_combis(k - nombre_charges, 1)) And k < indice_charge
                            k = k + 1
                        End While
                    End If

                    ' Each term adds factor × the results of k. The target starts at zero from the
                    ' ReDim above, so the terms accumulate. The Cas and Noeud labels are rewritten
                    ' on every term.
                    For i = 1 To nombre_noeuds
                        resultats_deplacements(i, indice_charge).Cas = CInt(données_combis(indice_charge - nombre_charges, 1))
                        resultats_deplacements(i, indice_charge).Noeud = données_noeuds(i).Numero
                        resultats_deplacements(i, indice_charge).DX = resultats_deplacements(i, indice_charge).DX + resultats_deplacements(i, k).DX * CDbl(données_combis(indice_charge - nombre_charges, j + 1))
                        resultats_deplacements(i, indice_charge).DY = resultats_deplacements(i, indice_charge).DY + resultats_deplacements(i, k).DY * CDbl(données_combis(indice_charge - nombre_charges, j + 1))
                        resultats_deplacements(i, indice_charge).DZ = resultats_deplacements(i, indice_charge).DZ + resultats_deplacements(i, k).DZ * CDbl(données_combis(indice_charge - nombre_charges, j + 1))
                        resultats_deplacements(i, indice_charge).RX = resultats_deplacements(i, indice_charge).RX + resultats_deplacements(i, k).RX * CDbl(données_combis(indice_charge - nombre_charges, j + 1))
                        resultats_deplacements(i, indice_charge).RY = resultats_deplacements(i, indice_charge).RY + resultats_deplacements(i, k).RY * CDbl(données_combis(indice_charge - nombre_charges, j + 1))
                        resultats_deplacements(i, indice_charge).RZ = resultats_deplacements(i, indice_charge).RZ + resultats_deplacements(i, k).RZ * CDbl(données_combis(indice_charge - nombre_charges, j + 1))
                    Next i
                End If

                j = j + 2

            End While

        Next indice_charge

        If Not activation_code = "aucun" Then
            calculs_ratio_deplacements()
        End If

    End Sub



    ''' <summary>
    ''' Computes each bar's local end forces for each case. The global displacements of both nodes
    ''' are rotated to local axes and multiplied by the local stiffness matrix, and the case's
    ''' fixed-end loads are subtracted. Combinations then become weighted sums per bar, using the
    ''' same lookup rules as calcul_deplacements_rotations.
    ''' </summary>
    Private Sub calcul_efforts_moments()
        'si combinaison : on range les rotations + déplacements globaux pour chacun des cas de la combinaison

        'on commence par redimensionner la matrice global de sauvegarde des rotations + déplacements globaux
        'Redimensionnement tableau de résultats
        ReDim resultats_efforts(nombre_barres, 2, nombre_charges + nombre_combis)

        Dim i As Integer, j As Integer, k As Integer, n As Integer

        Dim efforts_depla_rotations(12, 1) As Double

        ' sauvegarde(bar, k, 1) receives each case's local displacement vector in turn, so after
        ' the loop it holds the last load case of each bar.
        ReDim sauvegarde(nombre_barres, 12, 1)
        Accueil.ProgressBar_Calcul.Value = 0
        Accueil.ProgressBar_Calcul.Maximum = nombre_barres
        Accueil.Label_info_calcul.Text = "Calcul efforts et moments..."
        'Boucle sur les barres
        For i = 1 To nombre_barres
            ' The noeud1 and noeud2 set below are array positions, the same first index as
            ' resultats_deplacements.
            Accueil.ProgressBar_Calcul.Value = i
            'Récupération des noeuds de la barre
            récupération_noeuds_barre(i)

            'Boucle sur les charges
            For j = 1 To nombre_charges

                'Enregistrement des résultats
                resultats_efforts(i, 1, j).Barre = données_barres(i).Numero
                resultats_efforts(i, 2, j).Barre = données_barres(i).Numero
                resultats_efforts(i, 1, j).Noeud = données_barres(i).Noeud1
                resultats_efforts(i, 2, j).Noeud = données_barres(i).Noeud2
                resultats_efforts(i, 1, j).Cas = données_charges(j).Numero
                resultats_efforts(i, 2, j).Cas = données_charges(j).Numero

                'Rangement de la matrice des déplacements dans efforts_depla_rotations
                efforts_depla_rotations(1, 1) = resultats_deplacements(noeud1, j).DX
                efforts_depla_rotations(2, 1) = resultats_deplacements(noeud1, j).DY
                efforts_depla_rotations(3, 1) = resultats_deplacements(noeud1, j).DZ
                efforts_depla_rotations(4, 1) = resultats_deplacements(noeud1, j).RX
                efforts_depla_rotations(5, 1) = resultats_deplacements(noeud1, j).RY
                efforts_depla_rotations(6, 1) = resultats_deplacements(noeud1, j).RZ
                efforts_depla_rotations(7, 1) = resultats_deplacements(noeud2, j).DX
                efforts_depla_rotations(8, 1) = resultats_deplacements(noeud2, j).DY
                efforts_depla_rotations(9, 1) = resultats_deplacements(noeud2, j).DZ
                efforts_depla_rotations(10, 1) = resultats_deplacements(noeud2, j).RX
                efforts_depla_rotations(11, 1) = resultats_deplacements(noeud2, j).RY
                efforts_depla_rotations(12, 1) = resultats_deplacements(noeud2, j).RZ

                'Calcul des dépl et rot dans le repère local
                multiplication_matrice(matrice_changement_repere(i), efforts_depla_rotations)

                'sauvegarde des déplacement et rotations barre dans le repère local
                For k = 1 To 12
                    ' The local vector is copied out of matrice_multipliee so it can feed the next
                    ' product, whose result is read from matrice_multipliee again.
                    efforts_depla_rotations(k, 1) = matrice_multipliee(k, 1)
                    sauvegarde(i, k, 1) = matrice_multipliee(k, 1)
                Next k

                'Calcul des efforts internes dans le repère local
                multiplication_matrice(matrice_raideur_elementaire_local(i), efforts_depla_rotations)

                'Soustraction efforts dus à la charge
                resultats_efforts(i, 1, j).Fu = matrice_multipliee(1, 1) - efforts_charges(i, 1, j).Fu
                ' k·d gives the end forces with this bar's span loads applied at its nodes.
                ' Subtracting the equivalent end loads stored in efforts_charges (Fu above
                ' included) removes them again. Bars without a span or thermal load subtract
                ' zeros.
                resultats_efforts(i, 1, j).Fv = matrice_multipliee(2, 1) - efforts_charges(i, 1, j).Fv
                resultats_efforts(i, 1, j).Fw = matrice_multipliee(3, 1) - efforts_charges(i, 1, j).Fw
                resultats_efforts(i, 1, j).Mu = matrice_multipliee(4, 1) - efforts_charges(i, 1, j).Mu
                resultats_efforts(i, 1, j).Mv = matrice_multipliee(5, 1) - efforts_charges(i, 1, j).Mv
                resultats_efforts(i, 1, j).Mw = matrice_multipliee(6, 1) - efforts_charges(i, 1, j).Mw

                resultats_efforts(i, 2, j).Fu = matrice_multipliee(7, 1) - efforts_charges(i, 2, j).Fu
                resultats_efforts(i, 2, j).Fv = matrice_multipliee(8, 1) - efforts_charges(i, 2, j).Fv
                resultats_efforts(i, 2, j).Fw = matrice_multipliee(9, 1) - efforts_charges(i, 2, j).Fw
                resultats_efforts(i, 2, j).Mu = matrice_multipliee(10, 1) - efforts_charges(i, 2, j).Mu
                resultats_efforts(i, 2, j).Mv = matrice_multipliee(11, 1) - efforts_charges(i, 2, j).Mv
                resultats_efforts(i, 2, j).Mw = matrice_multipliee(12, 1) - efforts_charges(i, 2, j).Mw
            Next j


            'Calcul des reponses pour les combis
            'Passage des résultats combinés
            'Boucle sur les combis

            For n = nombre_charges + 1 To nombre_charges + nombre_combis

                ' Combinations for this bar are read exactly as in calcul_deplacements_rotations.
                ' A combination that refers to an earlier combination finds it filled, because n
                ' increases.
                j = 3

                While j <= nombre_colonnes_dans_combis - 1

                    If CStr(données_combis(n - nombre_charges, j)) <> "" Then
                        'récupération indice coeff
                        k = 1

                        While k <= nombre_charges

                            If données_charges(k).Numero = CInt(données_combis(n - nombre_charges, j)) Then Exit While
                            k = k + 1
                        End While

                        If k > nombre_charges Then
                            While Not CInt(données_combis(n - nombre_charges, j)) = CInt(données_combis(k - nombre_charges, 1)) And k < n
                                k = k + 1
                            End While
                        End If

                        'k correspond à l'indice du cas chargement correspondant
                        resultats_efforts(i, 1, n).Cas = CInt(données_combis(n - nombre_charges, 1))
                        resultats_efforts(i, 2, n).Cas = CInt(données_combis(n - nombre_charges, 1))
                        resultats_efforts(i, 1, n).Barre = données_barres(i).Numero
                        resultats_efforts(i, 2, n).Barre = données_barres(i).Numero
                        resultats_efforts(i, 1, n).Noeud = données_barres(i).Noeud1
                        resultats_efforts(i, 2, n).Noeud = données_barres(i).Noeud2
                        ' Both ends and all six components accumulate factor × the referenced
                        ' case. The target entries start at zero from the ReDim above.
                        resultats_efforts(i, 1, n).Fu = resultats_efforts(i, 1, n).Fu + resultats_efforts(i, 1, k).Fu * CDbl(données_combis(n - nombre_charges, j + 1))
                        resultats_efforts(i, 2, n).Fu = resultats_efforts(i, 2, n).Fu + resultats_efforts(i, 2, k).Fu * CDbl(données_combis(n - nombre_charges, j + 1))
                        resultats_efforts(i, 1, n).Fv = resultats_efforts(i, 1, n).Fv + resultats_efforts(i, 1, k).Fv * CDbl(données_combis(n - nombre_charges, j + 1))
                        resultats_efforts(i, 2, n).Fv = resultats_efforts(i, 2, n).Fv + resultats_efforts(i, 2, k).Fv * CDbl(données_combis(n - nombre_charges, j + 1))
                        resultats_efforts(i, 1, n).Fw = resultats_efforts(i, 1, n).Fw + resultats_efforts(i, 1, k).Fw * CDbl(données_combis(n - nombre_charges, j + 1))
                        resultats_efforts(i, 2, n).Fw = resultats_efforts(i, 2, n).Fw + resultats_efforts(i, 2, k).Fw * CDbl(données_combis(n - nombre_charges, j + 1))
                        resultats_efforts(i, 1, n).Mu = resultats_efforts(i, 1, n).Mu + resultats_efforts(i, 1, k).Mu * CDbl(données_combis(n - nombre_charges, j + 1))
                        resultats_efforts(i, 2, n).Mu = resultats_efforts(i, 2, n).Mu + resultats_efforts(i, 2, k).Mu * CDbl(données_combis(n - nombre_charges, j + 1))
                        resultats_efforts(i, 1, n).Mv = resultats_efforts(i, 1, n).Mv + resultats_efforts(i, 1, k).Mv * CDbl(données_combis(n - nombre_charges, j + 1))
                        resultats_efforts(i, 2, n).Mv = resultats_efforts(i, 2, n).Mv + resultats_efforts(i, 2, k).Mv * CDbl(données_combis(n - nombre_charges, j + 1))
                        resultats_efforts(i, 1, n).Mw = resultats_efforts(i, 1, n).Mw + resultats_efforts(i, 1, k).Mw * CDbl(données_combis(n - nombre_charges, j + 1))
                        resultats_efforts(i, 2, n).Mw = resultats_efforts(i, 2, n).Mw + resultats_efforts(i, 2, k).Mw * CDbl(données_combis(n - nombre_charges, j + 1))
                    End If

                    j = j + 2

                End While
            Next n
        Next i
    End Sub

    ''' <summary>
    ''' Builds one reaction entry per support node, meaning a node with a blocked freedom or a
    ''' non-zero spring. Each entry gets the sum, in global axes, of the end forces of every bar
    ''' attached to that node. The first pass sets labels in node order; the second adds bar
    ''' contributions case by case.
    ''' </summary>
    Private Sub calcul_réactions()
        ' nombre_noeuds_bloques comes from calcul_nombre_inconnues, which applies the same support
        ' test as the loop below, so the slots fit exactly.
        ReDim resultats_reactions(nombre_noeuds_bloques, nombre_charges + nombre_combis)

        Dim i As Integer, j As Integer, n As Integer, indice_noeud As Integer, indice_noeud_bloque As Integer

        Dim efforts_depla_rotations(12, 1) As Double

        'Calcul du nombre de réactions à calculer
        indice_noeud_bloque = 0

        Accueil.ProgressBar_Calcul.Value = 0
        Accueil.ProgressBar_Calcul.Maximum = nombre_noeuds
        Accueil.Label_info_calcul.Text = "Calcul des réactions..."
        'Remplissage des réactions communes à chaque cas
        For indice_noeud = 1 To nombre_noeuds
            Accueil.ProgressBar_Calcul.Value = indice_noeud
            'On vérifie si le noeud est bloqué
            If données_noeuds(indice_noeud).BlocageDX Or _
                    données_noeuds(indice_noeud).BlocageDY Or _
                    données_noeuds(indice_noeud).BlocageDZ Or _
                    données_noeuds(indice_noeud).BlocageRX Or _
                    données_noeuds(indice_noeud).BlocageRY Or _
                    données_noeuds(indice_noeud).BlocageRZ Or _
                    données_noeuds(indice_noeud).RaideurDX <> 0 Or _
                    données_noeuds(indice_noeud).RaideurDY <> 0 Or _
                    données_noeuds(indice_noeud).RaideurDZ <> 0 Or _
                    données_noeuds(indice_noeud).RaideurRX <> 0 Or _
                    données_noeuds(indice_noeud).RaideurRY <> 0 Or _
                    données_noeuds(indice_noeud).RaideurRZ <> 0 Then

                indice_noeud_bloque = indice_noeud_bloque + 1

                For j = 1 To nombre_charges + nombre_combis
                    resultats_reactions(indice_noeud_bloque, j).Noeud = données_noeuds(indice_noeud).Numero

                    If j <= nombre_charges Then
                        resultats_reactions(indice_noeud_bloque, j).Cas = données_charges(j).Numero
                    Else
                        ' Combination entries take their label from column 1 of données_combis.
                        resultats_reactions(indice_noeud_bloque, j).Cas = données_combis(j - nombre_charges, 1)
                    End If
                Next j

            End If
        Next indice_noeud

        'Cumul des efforts dans les poutres reliées au noeud bloqué
        Accueil.ProgressBar_Calcul.Value = 0
        Accueil.ProgressBar_Calcul.Maximum = nombre_noeuds_bloques
        Accueil.Label_info_calcul.Text = "Recherche des noeuds bloqués..."
        ' Row j's node number is read from case 1, which every slot has because the first pass
        ' labels all cases. Every bar is scanned for each slot and case.
        For j = 1 To nombre_noeuds_bloques
            Accueil.ProgressBar_Calcul.Value = j
            For n = 1 To nombre_charges + nombre_combis
                For i = 1 To nombre_barres
                    ' Matched by node number, unlike the position-based noeud1 and noeud2.
                    If CInt(données_barres(i).Noeud1) = resultats_reactions(j, 1).Noeud Or _
                       CInt(données_barres(i).Noeud2) = resultats_reactions(j, 1).Noeud Then

                        ' End forces of the bar for this case, both ends in one local 12-vector.
                        efforts_depla_rotations(1, 1) = resultats_efforts(i, 1, n).Fu
                        efforts_depla_rotations(2, 1) = resultats_efforts(i, 1, n).Fv
                        efforts_depla_rotations(3, 1) = resultats_efforts(i, 1, n).Fw
                        efforts_depla_rotations(4, 1) = resultats_efforts(i, 1, n).Mu
                        efforts_depla_rotations(5, 1) = resultats_efforts(i, 1, n).Mv
                        efforts_depla_rotations(6, 1) = resultats_efforts(i, 1, n).Mw
                        efforts_depla_rotations(7, 1) = resultats_efforts(i, 2, n).Fu
                        efforts_depla_rotations(8, 1) = resultats_efforts(i, 2, n).Fv
                        efforts_depla_rotations(9, 1) = resultats_efforts(i, 2, n).Fw
                        efforts_depla_rotations(10, 1) = resultats_efforts(i, 2, n).Mu
                        efforts_depla_rotations(11, 1) = resultats_efforts(i, 2, n).Mv
                        efforts_depla_rotations(12, 1) = resultats_efforts(i, 2, n).Mw

                        'Calcul des réactions dans le repère global
                        transposition_matrice(matrice_changement_repere(i))
                        ' The transpose of the rotation matrix takes the 12 local end forces to
                        ' global axes.
                        multiplication_matrice(matrice_transposee, efforts_depla_rotations)

                        'cumul des efforts dans le repère global
                        If CInt(données_barres(i).Noeud1) = resultats_reactions(j, 1).Noeud Then
                            ' The end that sits on the support is added: end 1 when the bar's
                            ' first node matches, end 2 otherwise.
                            resultats_reactions(j, n).FX = resultats_reactions(j, n).FX + matrice_multipliee(1, 1)
                            resultats_reactions(j, n).FY = resultats_reactions(j, n).FY + matrice_multipliee(2, 1)
                            resultats_reactions(j, n).FZ = resultats_reactions(j, n).FZ + matrice_multipliee(3, 1)
                            resultats_reactions(j, n).MX = resultats_reactions(j, n).MX + matrice_multipliee(4, 1)
                            resultats_reactions(j, n).MY = resultats_reactions(j, n).MY + matrice_multipliee(5, 1)
                            resultats_reactions(j, n).MZ = resultats_reactions(j, n).MZ + matrice_multipliee(6, 1)
                        Else
                            resultats_reactions(j, n).FX = resultats_reactions(j, n).FX + matrice_multipliee(7, 1)
                            resultats_reactions(j, n).FY = resultats_reactions(j, n).FY + matrice_multipliee(8, 1)
                            resultats_reactions(j, n).FZ = resultats_reactions(j, n).FZ + matrice_multipliee(9, 1)
                            resultats_reactions(j, n).MX = resultats_reactions(j, n).MX + matrice_multipliee(10, 1)
                            resultats_reactions(j, n).MY = resultats_reactions(j, n).MY + matrice_multipliee(11, 1)
                            resultats_reactions(j, n).MZ = resultats_reactions(j, n).MZ + matrice_multipliee(12, 1)
                        End If

                    End If
                Next i
            Next n
        Next j
    End Sub

    ''' <summary>
    ''' Derives stresses at both ends of every bar, for every case and combination, from the local
    ''' end forces. Each force or moment is divided by its section property, and the results are
    ''' combined into a summed normal stress, a combined shear and a Von Mises value. With a code
    ''' active, it also calls Calcul_contraintes for each end's code ratios.
    ''' </summary>
    Private Sub calcul_contraintes()
        Dim i As Integer, j As Integer

        'Redimensionnement tableau de résultats
        ReDim resultats_contraintes(nombre_barres, 2, nombre_charges + nombre_combis)

        Accueil.ProgressBar_Calcul.Value = 0
        Accueil.ProgressBar_Calcul.Maximum = nombre_barres
        Accueil.Label_info_calcul.Text = "Calcul des contraintes..."
        For i = 1 To nombre_barres
            Accueil.ProgressBar_Calcul.Value = i
            ' Labels are copied from the end-force results, so combinations keep their combination
            ' number.
            For j = 1 To nombre_charges + nombre_combis

                resultats_contraintes(i, 1, j).Barre = resultats_efforts(i, 1, j).Barre
                resultats_contraintes(i, 2, j).Barre = resultats_efforts(i, 2, j).Barre

                resultats_contraintes(i, 1, j).Noeud = resultats_efforts(i, 1, j).Noeud
                resultats_contraintes(i, 2, j).Noeud = resultats_efforts(i, 2, j).Noeud

                resultats_contraintes(i, 1, j).Cas = resultats_efforts(i, 1, j).Cas
                resultats_contraintes(i, 2, j).Cas = resultats_efforts(i, 2, j).Cas

                'Calcul des contraintes automatique
                resultats_contraintes(i, 1, j).Axial = resultats_efforts(i, 1, j).Fu / données_barres(i).AX
                resultats_contraintes(i, 2, j).Axial = resultats_efforts(i, 2, j).Fu / données_barres(i).AX

                resultats_contraintes(i, 1, j).FlexionY = resultats_efforts(i, 1, j).Mv / données_barres(i).WFY
                resultats_contraintes(i, 2, j).FlexionY = resultats_efforts(i, 2, j).Mv / données_barres(i).WFY

                resultats_contraintes(i, 1, j).FlexionZ = resultats_efforts(i, 1, j).Mw / données_barres(i).WFZ
                resultats_contraintes(i, 2, j).FlexionZ = resultats_efforts(i, 2, j).Mw / données_barres(i).WFZ

                resultats_contraintes(i, 1, j).Torsion = resultats_efforts(i, 1, j).Mu / données_barres(i).WT
                resultats_contraintes(i, 2, j).Torsion = resultats_efforts(i, 2, j).Mu / données_barres(i).WT

                resultats_contraintes(i, 1, j).CisaillementY = resultats_efforts(i, 1, j).Fv / données_barres(i).WY
                resultats_contraintes(i, 2, j).CisaillementY = resultats_efforts(i, 2, j).Fv / données_barres(i).WY

                resultats_contraintes(i, 1, j).CisaillementZ = resultats_efforts(i, 1, j).Fw / données_barres(i).WZ
                resultats_contraintes(i, 2, j).CisaillementZ = resultats_efforts(i, 2, j).Fw / données_barres(i).WZ

                ' Normal stress is the sum of the absolute axial and both bending stresses, their
                ' worst case at one point regardless of sign.
                resultats_contraintes(i, 1, j).longi = Math.Abs(resultats_contraintes(i, 1, j).Axial) + Math.Abs(resultats_contraintes(i, 1, j).FlexionY) + Math.Abs(resultats_contraintes(i, 1, j).FlexionZ)
                resultats_contraintes(i, 2, j).longi = Math.Abs(resultats_contraintes(i, 2, j).Axial) + Math.Abs(resultats_contraintes(i, 2, j).FlexionY) + Math.Abs(resultats_contraintes(i, 2, j).FlexionZ)

                ' Torsion adds to the larger transverse shear, and the smaller shear is combined
                ' at right angles. Torsion 10 with shears 30 and 40 gives √((10 + 40)² + 30²) =
                ' √3400 ≈ 58.31.
                resultats_contraintes(i, 1, j).cisaillement = Math.Sqrt((Math.Abs(resultats_contraintes(i, 1, j).Torsion) + Math.Max(Math.Abs(resultats_contraintes(i, 1, j).CisaillementY), Math.Abs(resultats_contraintes(i, 1, j).CisaillementZ))) ^ 2 + Math.Min(Math.Abs(resultats_contraintes(i, 1, j).CisaillementY), Math.Abs(resultats_contraintes(i, 1, j).CisaillementZ)) ^ 2)
                resultats_contraintes(i, 2, j).cisaillement = Math.Sqrt((Math.Abs(resultats_contraintes(i, 2, j).Torsion) + Math.Max(Math.Abs(resultats_contraintes(i, 2, j).CisaillementY), Math.Abs(resultats_contraintes(i, 2, j).CisaillementZ))) ^ 2 + Math.Min(Math.Abs(resultats_contraintes(i, 2, j).CisaillementY), Math.Abs(resultats_contraintes(i, 2, j).CisaillementZ)) ^ 2)

                ' Von Mises √(σ² + 3τ²): with σ = 150 and τ² = 3400 this is √(22500 + 10200) ≈
                ' 180.83.
                resultats_contraintes(i, 1, j).Von_Mises = Math.Sqrt(Math.Pow(resultats_contraintes(i, 1, j).longi, 2) + 3 * (Math.Pow(resultats_contraintes(i, 1, j).cisaillement, 2)))
                resultats_contraintes(i, 2, j).Von_Mises = Math.Sqrt(Math.Pow(resultats_contraintes(i, 2, j).longi, 2) + 3 * (Math.Pow(resultats_contraintes(i, 2, j).cisaillement, 2)))


                If Not activation_code = "aucun" Then
                    Call Global.Garsavik.Calcul_contraintes.calculs_ratio_code(i, 1, j)
                    Call Global.Garsavik.Calcul_contraintes.calculs_ratio_code(i, 2, j)
                End If

            Next
        Next

    End Sub

    ''' <summary>
    ''' Modal analysis on the reduced matrices. It forms M⁻¹·K and inverts it to get K⁻¹·M, whose
    ''' eigenvalues are the reciprocals of those of M⁻¹·K. It hands that matrix, a starting vector
    ''' of ones and the precision, iteration and mode-count settings to diagonalisation_matrice. The
    ''' first step needs an invertible mass matrix, which means non-zero mass on every remaining
    ''' freedom.
    ''' </summary>
    Private Sub calcul_modale()
        Accueil.Label_info_calcul.Text = "Analyse modale (parfois long)..."
        inversion_matrice(matrice_masse_global)
        ' The product lands in matrice_multipliee, which the inversion below reads.
        multiplication_matrice(matrice_inversee, matrice_raideur_global)
        ' Sized like the reduced system; index 0 stays 0 and entries 1 to nombre_inconnues are set
        ' to 1.
        Dim vecteur_unite(nombre_inconnues) As Double

        Dim i As Integer = 0
        For i = 1 To nombre_inconnues
            vecteur_unite(i) = 1
        Next
        inversion_matrice(matrice_multipliee)

        diagonalisation_matrice(matrice_inversee, vecteur_unite, modale_precision, modale_iterations, modale_nombre)
    End Sub


    ''' <summary>
    ''' Gathers the largest contrainte, assemblage, platine and cheville ratios over all bars,
    ''' supports, cases and combinations. New values are folded into the current contents of the
    ''' ratio_max_* variables, which this method does not reset.
    ''' </summary>
    Private Sub calcul_ratio_max()
        Dim i As Integer, j As Integer, n As Integer
        For i = 1 To nombre_barres
            For j = 1 To nombre_charges + nombre_combis
                'Contraintes
                ratio_max_contraintes = Math.Max(ratio_max_contraintes, resultats_contraintes(i, 1, j).ratio_max)
                ratio_max_contraintes = Math.Max(ratio_max_contraintes, resultats_contraintes(i, 2, j).ratio_max)
                'Assemblages
                ratio_max_assemblages = max5(ratio_max_assemblages, resultats_efforts(i, 1, j).ratio_soudure, resultats_efforts(i, 1, j).ratio_boulon_cisaillement, resultats_efforts(i, 1, j).ratio_boulon_combine, resultats_efforts(i, 1, j).ratio_boulon_traction)
                ratio_max_assemblages = max5(ratio_max_assemblages, resultats_efforts(i, 2, j).ratio_soudure, resultats_efforts(i, 2, j).ratio_boulon_cisaillement, resultats_efforts(i, 2, j).ratio_boulon_combine, resultats_efforts(i, 2, j).ratio_boulon_traction)
            Next
        Next

        ' Support nodes are counted with the same test as in calcul_réactions, so n is the
        ' matching row of resultats_reactions.
        For i = 1 To nombre_noeuds
            'On vérifie si le noeud est bloqué
            If données_noeuds(i).BlocageDX Or _
                    données_noeuds(i).BlocageDY Or _
                    données_noeuds(i).BlocageDZ Or _
                    données_noeuds(i).BlocageRX Or _
                    données_noeuds(i).BlocageRY Or _
                    données_noeuds(i).BlocageRZ Or _
                    données_noeuds(i).RaideurDX <> 0 Or _
                    données_noeuds(i).RaideurDY <> 0 Or _
                    données_noeuds(i).RaideurDZ <> 0 Or _
                    données_noeuds(i).RaideurRX <> 0 Or _
                    données_noeuds(i).RaideurRY <> 0 Or _
                    données_noeuds(i).RaideurRZ <> 0 Then
                n = n + 1
                ' Platine and cheville ratios are taken only at nodes with a normale_platine set.
                ' The platine ratio is totale_calcul / totale_adm for each case.
                If Not données_noeuds(i).normale_platine = "" Then
                    For j = 1 To nombre_charges + nombre_combis
                        'calcul ratio
                        'Platines
                        ratio_max_platines = Math.Max(ratio_max_platines, resultats_reactions(n, j).totale_calcul / resultats_reactions(n, j).totale_adm)
                        'Chevilles
                        ratio_max_chevilles = max5(ratio_max_chevilles, resultats_reactions(n, j).rels, resultats_reactions(n, j).rtelu, resultats_reactions(n, j).rcelu, resultats_reactions(n, j).relu)
                    Next
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' Largest of five values, used to fold four new ratios into a running maximum.
    ''' </summary>
    Private Function max5(ByVal a As Double, ByVal b As Double, ByVal c As Double, ByVal d As Double, ByVal e As Double) As Double
        Dim ab As Double, cd As Double
        ab = Math.Max(a, b)
        cd = Math.Max(c, d)
        max5 = Math.Max(Math.Max(ab, cd), e)
    End Function
    'Récupération des infos noeud
    Public Function récupération_info_noeuds(ByVal noeud As Integer) As structure_noeuds
        ' Returns the first node whose Numero matches. When none matches, the function ends
        ' without assigning, so it returns the default value of structure_noeuds.
        Dim i As Integer
        For i = 0 To données_noeuds.Length - 1
            If données_noeuds(i).Numero = noeud Then
                récupération_info_noeuds = données_noeuds(i)
                Exit Function
            End If
        Next
        'Sinon on ne trouve pas, on stoppe.
    End Function

    ''' <summary>
    ''' Returns the array position of the bar with the given number, or -1 when the number is -1 or
    ''' no bar has it.
    ''' </summary>
    Public Function récupération_Barre(ByVal numero As Integer) As Integer
        Dim i As Integer
        If numero = -1 Then
            récupération_Barre = -1 : Exit Function
        End If

        For i = 0 To données_barres.Length - 1
            If données_barres(i).Numero = numero Then
                récupération_Barre = i : Exit Function
            End If
        Next
        'Sinon on ne trouve pas, on stoppe.
        récupération_Barre = -1
    End Function

End Module
