''' <summary>
''' Fonctions de remise à zero
''' </summary>
Module Réinitialisation
    ''' <summary>
    ''' R.A.Z des variables
    ''' </summary>
    Public Sub remise_a_zero_variables()
        ' Returns the shared model, matrix and result variables to an empty state: each count
        ' becomes 0, each array becomes Nothing and the calculation flag becomes False. Any array
        ' cleared here must be reallocated before it is indexed again.
        nombre_noeuds = 0
        données_noeuds = Nothing
        nombre_barres = 0
        données_barres = Nothing
        nombre_charges = 0
        données_charges = Nothing
        nombre_combis = 0
        ' The combination column count is reset together with the row count and the table.
        nombre_colonnes_dans_combis = 0
        données_combis = Nothing
        nombre_inconnues = 0
        nombre_noeuds_bloques = 0
        matrice_inversee = Nothing
        matrice_multipliee = Nothing
        matrice_transposee = Nothing
        matrice_additionnee = Nothing
        matrice_changee_repere = Nothing
        matrice_diagonalisee = Nothing
        matrice_raideur_elementaire_local = Nothing
        matrice_masse_elementaire_local = Nothing
        matrice_raideur_elementaire_global = Nothing
        matrice_masse_elementaire_global = Nothing
        matrice_changement_repere = Nothing
        matrice_raideur_global = Nothing
        matrice_masse_global = Nothing
        vecteurs_chargements = Nothing
        resultats_deplacements = Nothing
        resultats_efforts = Nothing
        resultats_reactions = Nothing
        resultats_contraintes = Nothing
        ' Clearing this flag goes with the result arrays above, which have just been emptied.
        calcul_effectue = False
        efforts_charges = Nothing
        ' The four maximum ratios restart at zero.
        ratio_max_assemblages = 0
        ratio_max_chevilles = 0
        ratio_max_contraintes = 0
        ratio_max_platines = 0
    End Sub
End Module
