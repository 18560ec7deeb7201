Module Calcul_Ancrage
    ''' <summary>
    ''' Runs the anchor calculation for each supported node and each load case or combination.
    ''' </summary>
    Public Sub calcul_ancrages()

        'cette sub va lancer le calcul de la traction et du cisaillement dans les chevilles d'ancrage
        'on fait donc un calcul par noeud, ce qui veut dire autant de calculs que de chevilles

        Dim noeud As Integer
        Dim cas As Integer
        Dim appui As Integer = 0

        For noeud = 1 To nombre_noeuds
            If données_noeuds(noeud).BlocageDX = True Or données_noeuds(noeud).BlocageDY = True Or _
            données_noeuds(noeud).BlocageDZ = True Or données_noeuds(noeud).BlocageRX = True Or _
            données_noeuds(noeud).BlocageRY = True Or données_noeuds(noeud).BlocageRZ = True Or _
            données_noeuds(noeud).RaideurDX <> 0 Or données_noeuds(noeud).RaideurDY <> 0 Or _
            données_noeuds(noeud).RaideurDZ <> 0 Or données_noeuds(noeud).RaideurRX <> 0 Or _
            données_noeuds(noeud).RaideurRY <> 0 Or données_noeuds(noeud).RaideurRZ <> 0 Then
                ' This counter gives the row in resultats_reactions, so it must rise for every
                ' supported node in node order, including nodes whose support is neither fixed nor
                ' pinned.
                appui += 1
                ' Every load case is visited, followed by every combination, in one index range.
                For cas = 1 To nombre_charges + nombre_combis
                    If données_noeuds(noeud).Appui = "Encastrement" Or données_noeuds(noeud).Appui = "Rotule" Then
                        calcul_ancrages2(noeud, appui, cas)
                    End If
                    If données_noeuds(noeud).Appui <> "Encastrement" And données_noeuds(noeud).Appui <> "Rotule" Then
                        ' Supports other than fixed or pinned get zero tension and shear for every
                        ' case.
                        resultats_reactions(appui, cas).traction_max = 0
                        resultats_reactions(appui, cas).cisaillement_max = 0
                    End If
                Next cas
            End If
        Next noeud
    End Sub
    ''' <summary>
    ''' This reads the reactions already stored in resultats_reactions(appui, charge) and writes the
    ''' bolt results back into the same entry. Only 2 or 4 bolts produce tension and shear
    ''' components.
    ''' </summary>
    Private Sub calcul_ancrages2(ByVal noeud As Integer, ByVal appui As Integer, ByVal charge As Integer)
        'cette sub fait le gros du travail du calcul des ancrages
        'on a besoin comme data de base du type de platine (X, Y ou Z pour donner l'axe portant les chevilles
        'du nombre de boulons (2 ou 4 pour l'instant)
        'si 2, on a besoin de savoir l'axe de répartition des chevilles
        'il faut avoir d'abord isolé pour un noeud donné la totalité des efforts auxquels ils sont soumis
        'c'est pourquoi elle est appelée par la sub calcul_ancrages

        Dim Fx2 As Double ' Fx2 est la valeur totale de l'effort normal transmis par l'appui, valeur prise en compte dans le calcul pour la valeur de traction
        ' In VB.NET every name here is Double and starts at zero. If no branch below matches the
        ' plate normal and bolt axis, these stay zero and only Fx2 and Mx2 act.
        Dim Mx2, My2, MZ2, Fy2, Fz2 As Double
        'My2 est la valeur absolue du moment transmis par l'appui, valeur prise en compte pour la valeur de traction
        Dim distance_chevilles_y, distance_chevilles_z As Double
        Dim i As Integer = appui 'i est l'indice de l'appui
        Dim j As Integer = charge 'j est l'indice du cas de charge considéré

        'détermination des efforts totaux et des moments totaux
        If données_noeuds(noeud).normale_platine = "X" Then
            ' IIf returns Object, so CDbl is needed. With the traction flag set, FX = 10 gives Fx2
            ' = -10, so the sign of the normal force is flipped.
            Fx2 = CDbl(IIf(données_noeuds(noeud).traction = True, -1, 1)) * resultats_reactions(i, j).FX
            Mx2 = -resultats_reactions(i, j).MX
            If (données_noeuds(noeud).nombre_chevilles = 2 And données_noeuds(noeud).axe_chevilles = "Y") Or _
            données_noeuds(noeud).nombre_chevilles = 4 Then
                ' Moments are taken as absolute values so the bending terms always add tension on
                ' the worst bolt. Shear forces keep their sign.
                My2 = Math.Abs(resultats_reactions(i, j).MY)
                MZ2 = Math.Abs(resultats_reactions(i, j).MZ)
                Fy2 = -resultats_reactions(i, j).FY
                Fz2 = -resultats_reactions(i, j).FZ
            End If
            ' Swapping the axes makes the local y follow the bolt line, so the same two-bolt
            ' formulas serve either orientation.
            If données_noeuds(noeud).nombre_chevilles = 2 And données_noeuds(noeud).axe_chevilles = "Z" Then
                My2 = Math.Abs(resultats_reactions(i, j).MZ)
                MZ2 = Math.Abs(resultats_reactions(i, j).MY)
                Fy2 = -resultats_reactions(i, j).FZ
                Fz2 = -resultats_reactions(i, j).FY
            End If
        End If

        If données_noeuds(noeud).normale_platine = "Y" Then
            Fx2 = CDbl(IIf(données_noeuds(noeud).traction = True, -1, 1)) * resultats_reactions(i, j).FY
            Mx2 = -resultats_reactions(i, j).MY
            If (données_noeuds(noeud).nombre_chevilles = 2 And données_noeuds(noeud).axe_chevilles = "X") Or _
            données_noeuds(noeud).nombre_chevilles = 4 Then
                My2 = Math.Abs(resultats_reactions(i, j).MX)
                MZ2 = Math.Abs(resultats_reactions(i, j).MZ)
                Fy2 = -resultats_reactions(i, j).FX
                Fz2 = -resultats_reactions(i, j).FZ
            End If
            If données_noeuds(noeud).nombre_chevilles = 2 And données_noeuds(noeud).axe_chevilles = "Z" Then
                My2 = Math.Abs(resultats_reactions(i, j).MZ)
                MZ2 = Math.Abs(resultats_reactions(i, j).MX)
                Fy2 = -resultats_reactions(i, j).FZ
                Fz2 = -resultats_reactions(i, j).FX
            End If
        End If

        If données_noeuds(noeud).normale_platine = "Z" Then
            Fx2 = CDbl(IIf(données_noeuds(noeud).traction = True, -1, 1)) * resultats_reactions(i, j).FZ
            Mx2 = -resultats_reactions(i, j).MZ
            If (données_noeuds(noeud).nombre_chevilles = 2 And données_noeuds(noeud).axe_chevilles = "X") Then
                My2 = Math.Abs(resultats_reactions(i, j).MX)
                MZ2 = Math.Abs(resultats_reactions(i, j).MY)
                Fy2 = -resultats_reactions(i, j).FX
                Fz2 = -resultats_reactions(i, j).FY
            End If
            If (données_noeuds(noeud).nombre_chevilles = 2 And données_noeuds(noeud).axe_chevilles = "Y") Or _
            données_noeuds(noeud).nombre_chevilles = 4 Then
                My2 = Math.Abs(resultats_reactions(i, j).MY)
                MZ2 = Math.Abs(resultats_reactions(i, j).MX)
                Fy2 = -resultats_reactions(i, j).FY
                Fz2 = -resultats_reactions(i, j).FX
            End If
        End If

        If données_noeuds(noeud).nombre_chevilles = 2 Then
            If données_noeuds(noeud).normale_platine <> "Y" Then
                If données_noeuds(noeud).axe_chevilles = "Y" Then
                    distance_chevilles_y = données_noeuds(noeud).h
                    distance_chevilles_z = données_noeuds(noeud).a
                End If
                If données_noeuds(noeud).axe_chevilles = "Z" Or données_noeuds(noeud).axe_chevilles = "X" Then
                    distance_chevilles_y = données_noeuds(noeud).l
                    distance_chevilles_z = données_noeuds(noeud).b
                End If
            End If
            If données_noeuds(noeud).normale_platine = "Y" Then
                If données_noeuds(noeud).axe_chevilles = "X" Then
                    distance_chevilles_y = données_noeuds(noeud).h
                    distance_chevilles_z = données_noeuds(noeud).a
                End If
                If données_noeuds(noeud).axe_chevilles = "Z" Then
                    distance_chevilles_y = données_noeuds(noeud).l
                    distance_chevilles_z = données_noeuds(noeud).b
                End If
            End If
            ' With Fx2 = 20, My2 = 6, a bolt spacing of 0.3 and MZ2 = 0, each bolt carries 10 + 20
            ' = 30. A zero spacing gives Infinity or NaN rather than an exception.
            resultats_reactions(i, j).traction1 = Fx2 / 2 + My2 / distance_chevilles_y + MZ2 / distance_chevilles_z
            resultats_reactions(i, j).traction2 = Fx2 / 2 + My2 / distance_chevilles_y - MZ2 / distance_chevilles_z
            ' The unused third and fourth bolts are zeroed so their resultant shear is zero and
            ' values from an earlier call do not remain.
            resultats_reactions(i, j).traction3 = 0
            resultats_reactions(i, j).traction4 = 0
            resultats_reactions(i, j).cisaillement11 = Fy2 / 2
            resultats_reactions(i, j).cisaillement12 = Fy2 / 2
            resultats_reactions(i, j).cisaillement13 = 0
            resultats_reactions(i, j).cisaillement14 = 0
            ' The torsion about the plate normal acts as an opposite pair of shear forces over the
            ' bolt spacing.
            resultats_reactions(i, j).cisaillement21 = Fz2 / 2 - Mx2 / distance_chevilles_z
            resultats_reactions(i, j).cisaillement22 = Fz2 / 2 + Mx2 / distance_chevilles_z
            resultats_reactions(i, j).cisaillement23 = 0
            resultats_reactions(i, j).cisaillement24 = 0
        End If

        If données_noeuds(noeud).nombre_chevilles = 4 Then
            'définition de l'axe des chevilles = 2 selon l'axe des y des chevilles
            distance_chevilles_y = données_noeuds(noeud).b
            distance_chevilles_z = données_noeuds(noeud).a
            'calcul des contraintes
            'traction
            resultats_reactions(i, j).traction1 = Fx2 / 4 + MZ2 / 2 / distance_chevilles_z - My2 / 2 / distance_chevilles_y
            resultats_reactions(i, j).traction2 = Fx2 / 4 - MZ2 / 2 / distance_chevilles_z - My2 / 2 / distance_chevilles_y
            resultats_reactions(i, j).traction3 = Fx2 / 4 - MZ2 / 2 / distance_chevilles_z + My2 / 2 / distance_chevilles_y
            resultats_reactions(i, j).traction4 = Fx2 / 4 + MZ2 / 2 / distance_chevilles_z + My2 / 2 / distance_chevilles_y

            'cisaillement y
            ' Torsion shear is tangential: its y part grows with the bolt's z offset, half of
            ' distance_chevilles_y (the lever arm of My), and its z part with the y offset.
            resultats_reactions(i, j).cisaillement11 = Fy2 / 4 + Mx2 * distance_chevilles_y / 2 / _
            (distance_chevilles_z ^ 2 + distance_chevilles_y ^ 2)
            resultats_reactions(i, j).cisaillement12 = Fy2 / 4 + Mx2 * distance_chevilles_y / 2 / _
            (distance_chevilles_z ^ 2 + distance_chevilles_y ^ 2)
            resultats_reactions(i, j).cisaillement13 = Fy2 / 4 - Mx2 * distance_chevilles_y / 2 / _
            (distance_chevilles_z ^ 2 + distance_chevilles_y ^ 2)
            resultats_reactions(i, j).cisaillement14 = Fy2 / 4 - Mx2 * distance_chevilles_y / 2 / _
            (distance_chevilles_z ^ 2 + distance_chevilles_y ^ 2)

            'cisaillement z
            resultats_reactions(i, j).cisaillement21 = Fz2 / 4 - Mx2 * distance_chevilles_z / 2 / _
            (distance_chevilles_z ^ 2 + distance_chevilles_y ^ 2)
            resultats_reactions(i, j).cisaillement22 = Fz2 / 4 + Mx2 * distance_chevilles_z / 2 / _
            (distance_chevilles_z ^ 2 + distance_chevilles_y ^ 2)
            resultats_reactions(i, j).cisaillement23 = Fz2 / 4 + Mx2 * distance_chevilles_z / 2 / _
            (distance_chevilles_z ^ 2 + distance_chevilles_y ^ 2)
            resultats_reactions(i, j).cisaillement24 = Fz2 / 4 - Mx2 * distance_chevilles_z / 2 / _
            (distance_chevilles_z ^ 2 + distance_chevilles_y ^ 2)
        End If

        'calcul de la traction max
        If données_noeuds(noeud).nombre_chevilles = 2 Then
            ' Tension keeps its sign, so if both bolts are compressed the maximum is negative.
            resultats_reactions(i, j).traction_max = Math.Max(resultats_reactions(i, j).traction1, _
            resultats_reactions(i, j).traction2)
        End If
        If données_noeuds(noeud).nombre_chevilles = 4 Then
            resultats_reactions(i, j).traction_max = Math.Max(Math.Max(resultats_reactions(i, j).traction1, _
            resultats_reactions(i, j).traction2), Math.Max(resultats_reactions(i, j).traction3, resultats_reactions(i, j).traction4))
        End If

        'calcul de Q par cheville
        resultats_reactions(i, j).cisaillement1 = Math.Sqrt(resultats_reactions(i, j).cisaillement11 ^ 2 + _
        resultats_reactions(i, j).cisaillement21 ^ 2)
        resultats_reactions(i, j).cisaillement2 = Math.Sqrt(resultats_reactions(i, j).cisaillement12 ^ 2 + _
        resultats_reactions(i, j).cisaillement22 ^ 2)
        resultats_reactions(i, j).cisaillement3 = Math.Sqrt(resultats_reactions(i, j).cisaillement13 ^ 2 + _
        resultats_reactions(i, j).cisaillement23 ^ 2)
        resultats_reactions(i, j).cisaillement4 = Math.Sqrt(resultats_reactions(i, j).cisaillement14 ^ 2 + _
        resultats_reactions(i, j).cisaillement24 ^ 2)


        'calcul de Q max
        If données_noeuds(noeud).nombre_chevilles = 2 Then
            resultats_reactions(i, j).cisaillement_max = Math.Max(resultats_reactions(i, j).cisaillement1, _
            resultats_reactions(i, j).cisaillement2)
        End If
        If données_noeuds(noeud).nombre_chevilles = 4 Then
            resultats_reactions(i, j).cisaillement_max = Math.Max(Math.Max(resultats_reactions(i, j).cisaillement1, _
            resultats_reactions(i, j).cisaillement2), Math.Max(resultats_reactions(i, j).cisaillement3, resultats_reactions(i, j).cisaillement4))
        End If

    End Sub

End Module
