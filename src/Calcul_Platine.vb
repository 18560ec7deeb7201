Module Calcul_Platine
    ''' <summary>
    ''' Plate check in bending under the anchors' tension, for each plate and each load case or
    ''' combination, in the same support rows as calcul_ancrages. The plate is a cantilever from
    ''' the face of the bar's profile to the anchor line: lever arm m = (spacing - profile height)
    ''' / 2, diffusion length at 45° l = min(2m, plate width per anchor), stress 6·T·m / (l·e²)
    ''' (MPa). The allowable is the code's bending one for the bar's material, as in
    ''' calculs_ratio_code: RCC-M coef × min(0.6 Re, 0.5 Rm), CODETI f.
    ''' </summary>
    Public Sub calcul_platines()
        Dim noeud, barre, cas As Integer
        Dim appui As Integer = 0
        Dim entraxe, m, l_diff, coef As Double
        For noeud = 1 To nombre_noeuds
            With données_noeuds(noeud)
                If .BlocageDX Or .BlocageDY Or .BlocageDZ Or .BlocageRX Or .BlocageRY Or .BlocageRZ Or .RaideurDX <> 0 Or .RaideurDY <> 0 Or _
                .RaideurDZ <> 0 Or .RaideurRX <> 0 Or .RaideurRY <> 0 Or .RaideurRZ <> 0 Then
                    appui += 1
                    If (.Appui = "Encastrement" Or .Appui = "Rotule") And .normale_platine <> "" Then
                        'barre fixée sur la platine : la première qui touche le noeud
                        barre = 1
                        While CInt(données_barres(barre).Noeud1) <> .Numero And CInt(données_barres(barre).Noeud2) <> .Numero
                            barre += 1
                        End While
                        'entraxe des chevilles tendues : a ou b comme la saisie d'Ancrage, le plus grand pour 4 chevilles
                        If .nombre_chevilles = 4 Then
                            entraxe = Math.Max(.a, .b)
                        Else
                            entraxe = CDbl(IIf(.axe_chevilles = "Y" Or (.normale_platine = "Y" And .axe_chevilles = "X"), .a, .b))
                        End If
                        m = Math.Max((entraxe - données_barres(barre).dim_h) / 2, 0)
                        l_diff = Math.Min(2 * m, Math.Min(.l, .h) * 2 / .nombre_chevilles)
                        For cas = 1 To nombre_charges + nombre_combis
                            resultats_reactions(appui, cas).bras_levier = m
                            resultats_reactions(appui, cas).longueur_diffusion = l_diff
                            resultats_reactions(appui, cas).totale_calcul = CDbl(IIf(m > 0, 6 * Math.Max(resultats_reactions(appui, cas).traction_max, 0) * m / l_diff / .ep ^ 2, 0))
                            If activation_code = "RCC-M" Then
                                coef = CDbl(IIf(niveau_code(cas) = "C", 4 / 3, IIf(niveau_code(cas) = "D", 1.66, 1)))
                                resultats_reactions(appui, cas).totale_adm = coef * Math.Min(0.6 * données_barres(barre).ELASTIQUE, 0.5 * données_barres(barre).RUPTURE)
                            Else
                                resultats_reactions(appui, cas).totale_adm = données_barres(barre).f
                            End If
                        Next
                    End If
                End If
            End With
        Next
    End Sub
End Module
