' Checks bolted and welded end joints of bars against admissible stresses for every load case and
' combination, and writes the results into the shared resultats_efforts array. calcul_assemblages
' copies each bar's joint data for both ends into resultats_efforts. calcul_assemblages2 then
' rotates the bar's twelve end actions by the transpose of its change-of-basis matrix and hands
' the six absolute components of one end to calcul_boulons or calcul_soudures. Those two read the
' joint geometry from the same result slot, write stresses and ratios back to it, and zero the
' fields of the other joint kind. calcul_assemblage_seul reuses them for a single joint by
' swapping in one-element arrays for resultats_efforts and données_barres.
Imports System.Math

Module Calcul_Assemblage

    ''' <summary>
    ''' One joint checked outside any model (Outils → Assemblages): r (Type "Boulons" or "Soudures")
    ''' goes through calcul_boulons or calcul_soudures under the active code, on a one-joint model
    ''' that stands in for the open one, which is put back afterwards.
    ''' </summary>
    Public Sub calcul_assemblage_seul(ByRef r As structure_resultats_efforts, ByVal ELASTIQUE As Double, ByVal FX As Double, ByVal FY As Double, ByVal Fz As Double, ByVal MX As Double, ByVal MY As Double, ByVal Mz As Double)
        ' The open model's arrays are held in locals so the one-joint run can overwrite the
        ' module-level ones and then put them back.
        Dim efforts As structure_resultats_efforts(,,) = resultats_efforts
        Dim barres As structure_barres() = données_barres
        ' Index 0 serves as bar, node and case, so the bolt and weld routines see the joint r at
        ' (0, 0, 0). ReDim without Preserve starts the new slots empty.
        ReDim resultats_efforts(0, 0, 0), données_barres(0)
        resultats_efforts(0, 0, 0) = r
        ' calcul_soudures reads only ELASTIQUE from données_barres, to choose beta_soudure, and
        ' calcul_boulons reads nothing from it. This is therefore the one field the single bar
        ' needs.
        données_barres(0).ELASTIQUE = ELASTIQUE
        ' The forces go in as given, signed and without the rotation or Math.Abs that
        ' calcul_assemblages2 applies. Any Type other than "Boulons", an empty one included, is
        ' checked as welds.
        If r.Type = "Boulons" Then calcul_boulons(0, 0, 0, FX, FY, Fz, MX, MY, Mz) Else calcul_soudures(0, 0, 0, FX, FY, Fz, MX, MY, Mz)
        ' The result is read back before the arrays are restored, since restoring drops the
        ' one-element array that holds the computed fields.
        r = resultats_efforts(0, 0, 0)
        resultats_efforts = efforts
        données_barres = barres
    End Sub

    ''' <summary>
    ''' Checks both ends of every bar over all load cases followed by all combinations (cases 1 to
    ''' nombre_charges + nombre_combis). Each pass rewrites the joint fields of
    ''' resultats_efforts(barre, 1 or 2, cas), so edits to données_barres take effect on the next
    ''' call.
    ''' </summary>
    Public Sub calcul_assemblages()
        Dim barre, cas As Integer
        Dim coef As Double
        For barre = 1 To nombre_barres
            For cas = 1 To nombre_charges + nombre_combis
                ' Under RCC-M the level of the case scales only the weld admissible stress: 0AB
                ' keeps it, C multiplies it by 4/3 and D by 1.66. For example, a weld admissible
                ' of 150 becomes 200 at level C and 249 at level D. Bolt admissible stresses are
                ' copied unscaled.
                If activation_code = "RCC-M" And niveau_code(cas) = "0AB" Then coef = 1
                If activation_code = "RCC-M" And niveau_code(cas) = "C" Then coef = 4 / 3
                If activation_code = "RCC-M" And niveau_code(cas) = "D" Then coef = 1.66
                If activation_code = "aucun" Or activation_code = "CODETI" Then coef = 1

                ' Node 1 takes the bar's *1 joint fields. calcul_boulons and calcul_soudures read
                ' these copies, not données_barres, so the copy must come before
                ' calcul_assemblages2.
                resultats_efforts(barre, 1, cas).Type = données_barres(barre).type1
                resultats_efforts(barre, 1, cas).nombre = données_barres(barre).nombre1
                resultats_efforts(barre, 1, cas).normale = données_barres(barre).normale1
                resultats_efforts(barre, 1, cas).orientation = données_barres(barre).orientation1
                resultats_efforts(barre, 1, cas).l = données_barres(barre).l1
                resultats_efforts(barre, 1, cas).h = données_barres(barre).h1
                resultats_efforts(barre, 1, cas).a = données_barres(barre).a1
                resultats_efforts(barre, 1, cas).b = données_barres(barre).b1
                resultats_efforts(barre, 1, cas).apotheme = données_barres(barre).apotheme1
                resultats_efforts(barre, 1, cas).contrainte_adm_soudure = coef * données_barres(barre).contrainte_adm_soudure1
                resultats_efforts(barre, 1, cas).contrainte_adm_traction = données_barres(barre).contrainte_adm_traction1
                resultats_efforts(barre, 1, cas).contrainte_adm_cisaillement = données_barres(barre).contrainte_adm_cisaillement1
                resultats_efforts(barre, 1, cas).diametre = données_barres(barre).diametre1

                ' Each end is checked right after its own fields are copied. The check of node 1
                ' also reads node 2's forces Fu to Mw, which are already in place for the
                ' rotation.
                calcul_assemblages2(barre, 1, cas)


                ' The second end is filled the same way from the *2 fields, with the same coef
                ' applied to its weld admissible stress.
                resultats_efforts(barre, 2, cas).Type = données_barres(barre).type2
                resultats_efforts(barre, 2, cas).nombre = données_barres(barre).nombre2
                resultats_efforts(barre, 2, cas).normale = données_barres(barre).normale2
                resultats_efforts(barre, 2, cas).orientation = données_barres(barre).orientation2
                resultats_efforts(barre, 2, cas).l = données_barres(barre).l2
                resultats_efforts(barre, 2, cas).h = données_barres(barre).h2
                resultats_efforts(barre, 2, cas).a = données_barres(barre).a2
                resultats_efforts(barre, 2, cas).b = données_barres(barre).b2
                resultats_efforts(barre, 2, cas).apotheme = données_barres(barre).apotheme2
                resultats_efforts(barre, 2, cas).contrainte_adm_soudure = coef * données_barres(barre).contrainte_adm_soudure2
                resultats_efforts(barre, 2, cas).contrainte_adm_traction = données_barres(barre).contrainte_adm_traction2
                resultats_efforts(barre, 2, cas).contrainte_adm_cisaillement = données_barres(barre).contrainte_adm_cisaillement2
                resultats_efforts(barre, 2, cas).diametre = données_barres(barre).diametre2

                calcul_assemblages2(barre, 2, cas)

            Next
        Next
    End Sub

    ''' <summary>
    ''' Gets the six actions on one end (noeud 1 or 2) of bar barre for case cas in the axes given
    ''' by the change-of-basis matrix, then dispatches on the Type string to the bolt or weld check.
    ''' </summary>
    Private Sub calcul_assemblages2(ByVal barre As Integer, ByVal noeud As Integer, ByVal cas As Integer)

        Dim Columaxi, Colocisa, Colovert, Colomy, Colovy, Colohz As Double

        ' Column vector of the bar's twelve end actions: rows 1 to 6 for node 1 and rows 7 to 12
        ' for node 2. Row and column 0 stay unused because the code indexes from 1.
        Dim efforts(12, 1) As Double
        efforts(1, 1) = resultats_efforts(barre, 1, cas).Fu
        efforts(2, 1) = resultats_efforts(barre, 1, cas).Fv
        efforts(3, 1) = resultats_efforts(barre, 1, cas).Fw
        efforts(4, 1) = resultats_efforts(barre, 1, cas).Mu
        efforts(5, 1) = resultats_efforts(barre, 1, cas).Mv
        efforts(6, 1) = resultats_efforts(barre, 1, cas).Mw
        efforts(7, 1) = resultats_efforts(barre, 2, cas).Fu
        efforts(8, 1) = resultats_efforts(barre, 2, cas).Fv
        efforts(9, 1) = resultats_efforts(barre, 2, cas).Fw
        efforts(10, 1) = resultats_efforts(barre, 2, cas).Mu
        efforts(11, 1) = resultats_efforts(barre, 2, cas).Mv
        efforts(12, 1) = resultats_efforts(barre, 2, cas).Mw

        ' The product reads matrice_transposee, which the transposition call fills, so the two
        ' calls must stay in this order. The result is read from matrice_multipliee, shared module
        ' state that is overwritten on every call.
        transposition_matrice(matrice_changement_repere(barre))
        multiplication_matrice(matrice_transposee, efforts)

        ' Only the six rows of the requested end are kept, and as absolute values. The checks
        ' below therefore always receive non-negative forces and moments, so their plus-signed
        ' combinations give the larger bolt or weld load.
        If noeud = 1 Then
            Columaxi = Math.Abs(matrice_multipliee(1, 1))
            Colocisa = Math.Abs(matrice_multipliee(2, 1))
            Colovert = Math.Abs(matrice_multipliee(3, 1))
            Colomy = Math.Abs(matrice_multipliee(4, 1))
            Colovy = Math.Abs(matrice_multipliee(5, 1))
            Colohz = Math.Abs(matrice_multipliee(6, 1))
        Else
            Columaxi = Math.Abs(matrice_multipliee(7, 1))
            Colocisa = Math.Abs(matrice_multipliee(8, 1))
            Colovert = Math.Abs(matrice_multipliee(9, 1))
            Colomy = Math.Abs(matrice_multipliee(10, 1))
            Colovy = Math.Abs(matrice_multipliee(11, 1))
            Colohz = Math.Abs(matrice_multipliee(12, 1))
        End If

        ' A Type other than "Boulons", "Soudures" or "" matches none of the three branches and
        ' leaves the result fields as they were.
        If resultats_efforts(barre, noeud, cas).Type = "Boulons" Then calcul_boulons(barre, noeud, cas, Columaxi, Colocisa, Colovert, Colomy, Colovy, Colohz)
        If resultats_efforts(barre, noeud, cas).Type = "Soudures" Then calcul_soudures(barre, noeud, cas, Columaxi, Colocisa, Colovert, Colomy, Colovy, Colohz)
        ' With no joint, every bolt and weld output is zeroed, so the slot shows zeros rather than
        ' values from an earlier run.
        If resultats_efforts(barre, noeud, cas).Type = "" Then
            resultats_efforts(barre, noeud, cas).nombre = 0
            resultats_efforts(barre, noeud, cas).apotheme = 0.0
            resultats_efforts(barre, noeud, cas).sigma_perp = 0.0
            resultats_efforts(barre, noeud, cas).to_perp = 0.0
            resultats_efforts(barre, noeud, cas).to_para = 0.0
            resultats_efforts(barre, noeud, cas).contrainte_soudure = 0.0
            resultats_efforts(barre, noeud, cas).contrainte_adm_soudure = 0.0
            resultats_efforts(barre, noeud, cas).ratio_soudure = 0.0
            resultats_efforts(barre, noeud, cas).diametre = ""
            resultats_efforts(barre, noeud, cas).traction = 0.0
            resultats_efforts(barre, noeud, cas).cisaillement = 0.0
            resultats_efforts(barre, noeud, cas).contrainte_traction = 0.0
            resultats_efforts(barre, noeud, cas).contrainte_cisaillement = 0.0
            resultats_efforts(barre, noeud, cas).ratio_boulon_traction = 0.0
            resultats_efforts(barre, noeud, cas).ratio_boulon_cisaillement = 0.0
            resultats_efforts(barre, noeud, cas).ratio_boulon_combine = 0.0
        End If

    End Sub

    ''' <summary>
    ''' Bolt check for a group of 2 or 4 bolts. Tension per bolt comes from the normal force and the
    ''' bending moments, and shear per bolt from the in-plane forces plus torsion. Both are then
    ''' divided by the bolt section and compared with the admissible stresses.
    ''' </summary>
    Private Sub calcul_boulons(ByVal barre As Integer, ByVal noeud As Integer, ByVal cas As Integer, ByVal FX As Double, ByVal FY As Double, ByVal Fz As Double, ByVal MX As Double, ByVal MY As Double, ByVal Mz As Double)

        Dim H, v, xf, yf, H2, v2, xf2, yf2, S, S2, S3, T, t2, relative2, relative3, relative4 As Double
        Dim a1, b1, T1, H1, v1, Monter_b1, Monter_a1, Monter_z1 As Double
        Dim Traction_max, Columaxi, H11, H12, H13, H14, Section_tige As Double

        ' For two bolts, h or l serves as the lever arm of one bending moment and a or b as that
        ' of the other. The four-bolt case uses only a and b.
        H = resultats_efforts(barre, noeud, cas).h
        v = resultats_efforts(barre, noeud, cas).l
        a1 = resultats_efforts(barre, noeud, cas).a
        b1 = resultats_efforts(barre, noeud, cas).b

        ' normale names the axis whose force is the tension T and whose moment is the torsion t2.
        ' orientation, together with nombre, decides which remaining force and moment feed xf and
        ' yf (shear) and xf2 and yf2 (bending).
        If resultats_efforts(barre, noeud, cas).normale = "X" Then
            'Effort de Traction
            T = FX
            t2 = MX
            ' Four bolts share the mapping of this two-bolt branch. An orientation equal to
            ' normale, or a nombre other than 2 or 4, leaves xf, yf, xf2 and yf2 at zero.
            If (resultats_efforts(barre, noeud, cas).nombre = 2 And resultats_efforts(barre, noeud, cas).orientation = "Y") Or resultats_efforts(barre, noeud, cas).nombre = 4 Then
                xf2 = MY
                yf2 = Mz
                yf = FY
                xf = Fz
            End If
            If resultats_efforts(barre, noeud, cas).nombre = 2 And resultats_efforts(barre, noeud, cas).orientation = "Z" Then
                xf2 = Mz
                yf2 = MY
                yf = Fz
                xf = FY
            End If
        End If

        If resultats_efforts(barre, noeud, cas).normale = "Y" Then
            'Effort de Traction
            T = FY
            t2 = MY
            If (resultats_efforts(barre, noeud, cas).nombre = 2 And resultats_efforts(barre, noeud, cas).orientation = "X") Or resultats_efforts(barre, noeud, cas).nombre = 4 Then
                xf2 = MX
                yf2 = Mz
                yf = FX
                xf = Fz
            End If
            If resultats_efforts(barre, noeud, cas).nombre = 2 And resultats_efforts(barre, noeud, cas).orientation = "Z" Then
                xf2 = Mz
                yf2 = MX
                yf = Fz
                xf = FX
            End If
        End If

        If resultats_efforts(barre, noeud, cas).normale = "Z" Then
            'Effort de Traction
            T = Fz
            t2 = Mz
            If (resultats_efforts(barre, noeud, cas).nombre = 2 And resultats_efforts(barre, noeud, cas).orientation = "X") Then
                xf2 = MX
                yf2 = MY
                yf = FX
                xf = FY

            End If

            If (resultats_efforts(barre, noeud, cas).nombre = 2 And resultats_efforts(barre, noeud, cas).orientation = "Y") Or resultats_efforts(barre, noeud, cas).nombre = 4 Then
                xf2 = MY
                yf2 = MX
                yf = FY
                xf = FX
            End If
        End If

        ' The lever arms for two bolts follow orientation: Y (or X when normale is Y) takes h and
        ' a, and Z takes l and b. When normale is not Y, orientation X also takes l and b.
        If resultats_efforts(barre, noeud, cas).nombre = 2 Then
            If resultats_efforts(barre, noeud, cas).normale <> "Y" Then
                If resultats_efforts(barre, noeud, cas).orientation = "Y" Then
                    relative2 = H

                    relative3 = a1
                End If
                If resultats_efforts(barre, noeud, cas).orientation = "Z" Or resultats_efforts(barre, noeud, cas).orientation = "X" Then
                    relative2 = v

                    relative3 = b1
                End If
            End If

            If resultats_efforts(barre, noeud, cas).normale = "Y" Then
                If resultats_efforts(barre, noeud, cas).orientation = "X" Then
                    relative2 = H

                    relative3 = a1
                End If
                If resultats_efforts(barre, noeud, cas).orientation = "Z" Then
                    relative2 = v

                    relative3 = b1
                End If
            End If

            ' Tension in each of the two bolts is half of T plus the couple xf2/relative2, plus or
            ' minus yf2/relative3. For example, T = 1000, xf2 = 0, yf2 = 5000 and relative3 = 100
            ' give S = 550 and S2 = 450, so Traction_max is 550.
            S = T / 2 + xf2 / relative2 + yf2 / relative3
            S2 = T / 2 + xf2 / relative2 - yf2 / relative3

            S3 = 0.0
            relative4 = 0.0

            ' Shear components per bolt: yf splits evenly, while torsion t2 acts as a couple over
            ' relative3, adding to one bolt's xf share and subtracting from the other's. The
            ' four-bolt-only terms stay at zero so they add nothing to the shared maxima below.
            H1 = yf / 2
            v1 = yf / 2
            T1 = 0.0
            Monter_b1 = 0.0
            H2 = xf / 2 - t2 / relative3
            v2 = xf / 2 + t2 / relative3

            Monter_a1 = 0.0
            Monter_z1 = 0.0
        End If

        'Si cas du carre
        If resultats_efforts(barre, noeud, cas).nombre = 4 Then
            ' Four bolts at the corners of an a by b rectangle carry T/4 ± yf2/(2a) ± xf2/(2b),
            ' one sign pattern per corner. For example, T = 4000, yf2 = 1000, xf2 = 0 and a = 100
            ' give 1005 for S and relative4, and 995 for S2 and S3.
            relative2 = b1
            relative3 = a1

            S = T / 4 + yf2 / 2 / relative3 - xf2 / 2 / relative2
            S2 = T / 4 - yf2 / 2 / relative3 - xf2 / 2 / relative2
            S3 = T / 4 - yf2 / 2 / relative3 + xf2 / 2 / relative2
            relative4 = T / 4 + yf2 / 2 / relative3 + xf2 / 2 / relative2

            ' Each shear component is the in-plane force split in four plus the torsion share
            ' t2·r/(2(a²+b²)), with r the spacing taken for that component. For example, t2 =
            ' 20000 with a = b = 100 adds 20000·100/2/20000 = 50 to a component.
            H1 = yf / 4 + t2 * relative2 / 2 / ((relative3) ^ 2 + (relative2) ^ 2)
            v1 = yf / 4 + t2 * relative3 / 2 / ((relative3) ^ 2 + (relative2) ^ 2)
            T1 = yf / 4 - t2 * relative2 / 2 / ((relative3) ^ 2 + (relative2) ^ 2)
            Monter_b1 = yf / 4 - t2 * relative3 / 2 / ((relative3) ^ 2 + (relative2) ^ 2)
            H2 = xf / 4 - t2 * relative3 / 2 / ((relative3) ^ 2 + (relative2) ^ 2)
            v2 = xf / 4 + t2 * relative2 / 2 / ((relative3) ^ 2 + (relative2) ^ 2)
            Monter_a1 = xf / 4 + t2 * relative3 / 2 / ((relative3) ^ 2 + (relative2) ^ 2)
            Monter_z1 = xf / 4 - t2 * relative2 / 2 / ((relative3) ^ 2 + (relative2) ^ 2)
        End If

        ' With a nombre other than 2 or 4, neither Traction_max nor Columaxi is assigned, so both
        ' stay 0.
        If resultats_efforts(barre, noeud, cas).nombre = 2 Then
            Traction_max = Math.Max(S, S2)
        End If

        If resultats_efforts(barre, noeud, cas).nombre = 4 Then
            Traction_max = Math.Max(Math.Max(S, S2), Math.Max(S3, relative4))
        End If

        ' Resultant shear of each bolt from its two in-plane components. For two bolts only H11
        ' and H12 can be non-zero.
        H11 = Math.Sqrt(H1 ^ 2 + H2 ^ 2)
        H12 = Math.Sqrt(v1 ^ 2 + v2 ^ 2)
        H13 = Math.Sqrt(T1 ^ 2 + Monter_a1 ^ 2)
        H14 = Math.Sqrt(Monter_b1 ^ 2 + Monter_z1 ^ 2)

        If resultats_efforts(barre, noeud, cas).nombre = 2 Then
            Columaxi = Math.Max(H11, H12)
        End If

        If resultats_efforts(barre, noeud, cas).nombre = 4 Then
            Columaxi = Math.Max(Math.Max(H11, H12), Math.Max(H13, H14))
        End If

        ' One bolt section per nominal diameter. From M12 upward RCC-M has its own smaller values,
        ' while M6 to M10 are the same under every code. A diameter string outside the list
        ' matches no case and leaves Section_tige at 0.
        Select Case resultats_efforts(barre, noeud, cas).diametre
            Case "M6"
                Section_tige = IIf(activation_code = "RCC-M", 20.1, 20.1)
            Case "M8"
                Section_tige = IIf(activation_code = "RCC-M", 36.6, 36.6)
            Case "M10"
                Section_tige = IIf(activation_code = "RCC-M", 58, 58)
            Case "M12"
                Section_tige = IIf(activation_code = "RCC-M", 76.2, 84.3)
            Case "M14"
                Section_tige = IIf(activation_code = "RCC-M", 105, 115)
            Case "M16"
                Section_tige = IIf(activation_code = "RCC-M", 144, 157)
            Case "M18"
                Section_tige = IIf(activation_code = "RCC-M", 175, 192)
            Case "M20"
                Section_tige = IIf(activation_code = "RCC-M", 225, 245)
            Case "M22"
                Section_tige = IIf(activation_code = "RCC-M", 281, 303)
            Case "M24"
                Section_tige = IIf(activation_code = "RCC-M", 324, 353)
            Case "M27"
                Section_tige = IIf(activation_code = "RCC-M", 427, 459)
            Case "M30"
                Section_tige = IIf(activation_code = "RCC-M", 519, 561)
            Case "M33"
                Section_tige = IIf(activation_code = "RCC-M", 647, 694)
            Case "M36"
                Section_tige = IIf(activation_code = "RCC-M", 759, 817)
            Case "M39"
                Section_tige = IIf(activation_code = "RCC-M", 913, 976)
        End Select

        resultats_efforts(barre, noeud, cas).traction = Traction_max
        resultats_efforts(barre, noeud, cas).cisaillement = Columaxi
        ' The stresses are force over section under every code; only the ratios below depend on
        ' the code.
        resultats_efforts(barre, noeud, cas).contrainte_traction = Traction_max / Section_tige
        resultats_efforts(barre, noeud, cas).contrainte_cisaillement = Columaxi / Section_tige


        ' Under RCC-M, ratio_boulon_combine is the sum of the squared tension and shear ratios,
        ' with no square root. For example, ratios of 0.6 and 0.5 give 0.61.
        If activation_code = "RCC-M" Then
            resultats_efforts(barre, noeud, cas).ratio_boulon_traction = Traction_max / Section_tige / resultats_efforts(barre, noeud, cas).contrainte_adm_traction
            resultats_efforts(barre, noeud, cas).ratio_boulon_cisaillement = Columaxi / Section_tige / resultats_efforts(barre, noeud, cas).contrainte_adm_cisaillement
            resultats_efforts(barre, noeud, cas).ratio_boulon_combine = (resultats_efforts(barre, noeud, cas).ratio_boulon_traction ^ 2 + resultats_efforts(barre, noeud, cas).ratio_boulon_cisaillement ^ 2)
        End If

        ' Under CODETI, tension is scaled by 1.25 and shear by 1.54. The combined ratio is √(N² +
        ' 2.36·V²) over the section and the admissible tension: N = 1000, V = 500, section 100 and
        ' admissible 20 give √1590000/100/20 ≈ 0.63. Under any other activation_code, the three
        ' ratios are not written here.
        If activation_code = "CODETI" Then
            resultats_efforts(barre, noeud, cas).ratio_boulon_traction = 1.25 * Traction_max / Section_tige / resultats_efforts(barre, noeud, cas).contrainte_adm_traction
            resultats_efforts(barre, noeud, cas).ratio_boulon_cisaillement = 1.54 * Columaxi / Section_tige / resultats_efforts(barre, noeud, cas).contrainte_adm_cisaillement
            resultats_efforts(barre, noeud, cas).ratio_boulon_combine = Math.Sqrt(Traction_max ^ 2 + 2.36 * Columaxi ^ 2) / Section_tige / resultats_efforts(barre, noeud, cas).contrainte_adm_traction
        End If

        ' Weld outputs are cleared so a joint switched from welds to bolts keeps no old weld
        ' values.
        resultats_efforts(barre, noeud, cas).apotheme = 0.0
        resultats_efforts(barre, noeud, cas).sigma_perp = 0.0
        resultats_efforts(barre, noeud, cas).to_perp = 0.0
        resultats_efforts(barre, noeud, cas).to_para = 0.0
        resultats_efforts(barre, noeud, cas).contrainte_soudure = 0.0
        resultats_efforts(barre, noeud, cas).contrainte_adm_soudure = 0.0
        resultats_efforts(barre, noeud, cas).ratio_soudure = 0.0

    End Sub

    ''' <summary>
    ''' Weld check. Forms the normal and shear stresses on the weld throat for the configured
    ''' layout, combines them with beta_soudure into an equivalent stress, and divides that by the
    ''' admissible weld stress.
    ''' </summary>
    Private Sub calcul_soudures(ByVal barre As Integer, ByVal noeud As Integer, ByVal cas As Integer, ByVal FX As Double, ByVal FY As Double, ByVal Fz As Double, ByVal MX As Double, ByVal MY As Double, ByVal Mz As Double)

        Dim beta_soudure As Double

        ' beta_soudure rises with ELASTIQUE in contiguous bands: up to 240 gives 0.7, up to 280
        ' gives 0.8, up to 340 gives 0.85, and above that 1.0. For example, 275 falls in the
        ' second band and gets 0.8.
        If données_barres(barre).ELASTIQUE <= 240 Then beta_soudure = 0.7
        If données_barres(barre).ELASTIQUE > 240 And données_barres(barre).ELASTIQUE <= 280 Then beta_soudure = 0.8
        If données_barres(barre).ELASTIQUE > 280 And données_barres(barre).ELASTIQUE <= 340 Then beta_soudure = 0.85
        If données_barres(barre).ELASTIQUE > 340 Then beta_soudure = 1.0

        Dim Vonmi, Vonmi1, Vonmi2, sigma, sigmaperp, taupara, tauperp, tauperp2 As Double
        Dim sigmaperp1, sigmaperp2, sigmaperp3, tauperp3 As Double

        ' Short aliases for the result slot being checked.
        Dim i = barre
        Dim j = noeud
        Dim k = cas

        ' Two welds: each normale/orientation pair with different axes has its own formula. The
        ' normal force and one in-plane force are shared by two runs of length a and throat
        ' apotheme, then projected by 1/√2. 3·M/(a²·apotheme) is the moment over the two runs'
        ' section modulus, 2·apotheme·a²/6, and M/(a·b·apotheme) takes the other moment as a
        ' couple over b. tauperp2 holds the remaining force and the torsion.
        If resultats_efforts(i, j, k).normale = "X" And resultats_efforts(i, j, k).nombre = 2 And resultats_efforts(i, j, k).orientation = "Y" Then
            sigma = FX / 2 / resultats_efforts(i, j, k).apotheme / resultats_efforts(i, j, k).a / Sqrt(2) + Fz / 2 / resultats_efforts(i, j, k).apotheme / resultats_efforts(i, j, k).a / Sqrt(2) + 3 * Mz / (resultats_efforts(i, j, k).a) ^ 2 / resultats_efforts(i, j, k).apotheme / Sqrt(2) + MY / resultats_efforts(i, j, k).a / resultats_efforts(i, j, k).b / resultats_efforts(i, j, k).apotheme / Sqrt(2)
            tauperp2 = FY / 2 / resultats_efforts(i, j, k).apotheme / resultats_efforts(i, j, k).a + MX / resultats_efforts(i, j, k).a / resultats_efforts(i, j, k).b / resultats_efforts(i, j, k).apotheme
        End If

        If resultats_efforts(i, j, k).normale = "Z" And resultats_efforts(i, j, k).nombre = 2 And resultats_efforts(i, j, k).orientation = "Y" Then
            sigma = Fz / 2 / resultats_efforts(i, j, k).apotheme / resultats_efforts(i, j, k).a / Sqrt(2) + FX / 2 / resultats_efforts(i, j, k).apotheme / resultats_efforts(i, j, k).a / Sqrt(2) + 3 * MX / (resultats_efforts(i, j, k).a) ^ 2 / resultats_efforts(i, j, k).apotheme / Sqrt(2) + MY / resultats_efforts(i, j, k).a / resultats_efforts(i, j, k).b / resultats_efforts(i, j, k).apotheme / Sqrt(2)
            tauperp2 = FY / 2 / resultats_efforts(i, j, k).apotheme / resultats_efforts(i, j, k).a + Mz / resultats_efforts(i, j, k).a / resultats_efforts(i, j, k).b / resultats_efforts(i, j, k).apotheme

        End If

        If resultats_efforts(i, j, k).normale = "Y" And resultats_efforts(i, j, k).nombre = 2 And resultats_efforts(i, j, k).orientation = "X" Then
            sigma = FY / 2 / resultats_efforts(i, j, k).apotheme / resultats_efforts(i, j, k).a / Sqrt(2) + Fz / 2 / resultats_efforts(i, j, k).apotheme / resultats_efforts(i, j, k).a / Sqrt(2) + 3 * Mz / (resultats_efforts(i, j, k).a) ^ 2 / resultats_efforts(i, j, k).apotheme / Sqrt(2) + MX / resultats_efforts(i, j, k).a / resultats_efforts(i, j, k).b / resultats_efforts(i, j, k).apotheme / Sqrt(2)
            tauperp2 = FX / 2 / resultats_efforts(i, j, k).apotheme / resultats_efforts(i, j, k).a + MY / resultats_efforts(i, j, k).a / resultats_efforts(i, j, k).b / resultats_efforts(i, j, k).apotheme
        End If

        ' With orientation Z (or X when normale is Z), the runs have length b, so b takes the
        ' place of a in the direct and bending terms.
        If resultats_efforts(i, j, k).normale = "X" And resultats_efforts(i, j, k).nombre = 2 And resultats_efforts(i, j, k).orientation = "Z" Then
            sigma = FX / 2 / resultats_efforts(i, j, k).apotheme / resultats_efforts(i, j, k).b / Sqrt(2) + FY / 2 / resultats_efforts(i, j, k).apotheme / resultats_efforts(i, j, k).b / Sqrt(2) + 3 * MY / (resultats_efforts(i, j, k).b) ^ 2 / resultats_efforts(i, j, k).apotheme / Sqrt(2) + Mz / resultats_efforts(i, j, k).a / resultats_efforts(i, j, k).b / resultats_efforts(i, j, k).apotheme / Sqrt(2)
            tauperp2 = Fz / 2 / resultats_efforts(i, j, k).apotheme / resultats_efforts(i, j, k).b + MX / resultats_efforts(i, j, k).a / resultats_efforts(i, j, k).b / resultats_efforts(i, j, k).apotheme
        End If

        If resultats_efforts(i, j, k).normale = "Z" And resultats_efforts(i, j, k).nombre = 2 And resultats_efforts(i, j, k).orientation = "X" Then
            sigma = FY / 2 / resultats_efforts(i, j, k).apotheme / resultats_efforts(i, j, k).b / Sqrt(2) + Fz / 2 / resultats_efforts(i, j, k).apotheme / resultats_efforts(i, j, k).b / Sqrt(2) + 3 * MY / (resultats_efforts(i, j, k).b) ^ 2 / resultats_efforts(i, j, k).apotheme / Sqrt(2) + MX / resultats_efforts(i, j, k).a / resultats_efforts(i, j, k).b / resultats_efforts(i, j, k).apotheme / Sqrt(2)
            tauperp2 = FX / 2 / resultats_efforts(i, j, k).apotheme / resultats_efforts(i, j, k).b + Mz / resultats_efforts(i, j, k).a / resultats_efforts(i, j, k).b / resultats_efforts(i, j, k).apotheme
        End If

        If resultats_efforts(i, j, k).normale = "Y" And resultats_efforts(i, j, k).nombre = 2 And resultats_efforts(i, j, k).orientation = "Z" Then
            sigma = FX / 2 / resultats_efforts(i, j, k).apotheme / resultats_efforts(i, j, k).b / Sqrt(2) + FY / 2 / resultats_efforts(i, j, k).apotheme / resultats_efforts(i, j, k).b / Sqrt(2) + 3 * MX / (resultats_efforts(i, j, k).b) ^ 2 / resultats_efforts(i, j, k).apotheme / Sqrt(2) + Mz / resultats_efforts(i, j, k).a / resultats_efforts(i, j, k).b / resultats_efforts(i, j, k).apotheme / Sqrt(2)
            tauperp2 = Fz / 2 / resultats_efforts(i, j, k).apotheme / resultats_efforts(i, j, k).b + MY / resultats_efforts(i, j, k).a / resultats_efforts(i, j, k).b / resultats_efforts(i, j, k).apotheme
        End If

        ' Four welds around an a by b rectangle. b/(2(a+b)) times F/b reduces to
        ' F/(2(a+b)·apotheme), the normal force spread over the perimeter: F = 1000, a = b = 100
        ' and apotheme = 5 give 0.5 before the 1/√2. Two sets are formed, one for the runs of
        ' length b (sigma, tauperp2) and one for the runs of length a (sigmaperp2, tauperp3).
        If resultats_efforts(i, j, k).normale = "X" And resultats_efforts(i, j, k).nombre = 4 Then
            'Vonmi1
            sigma = resultats_efforts(i, j, k).b / 2 / (resultats_efforts(i, j, k).b + resultats_efforts(i, j, k).a) * FX / resultats_efforts(i, j, k).b / resultats_efforts(i, j, k).apotheme / Sqrt(2) + Mz / resultats_efforts(i, j, k).a / resultats_efforts(i, j, k).b / resultats_efforts(i, j, k).apotheme / Sqrt(2)
            tauperp2 = Fz / 2 / resultats_efforts(i, j, k).apotheme / resultats_efforts(i, j, k).b + MX / resultats_efforts(i, j, k).apotheme / (resultats_efforts(i, j, k).b + resultats_efforts(i, j, k).a) / resultats_efforts(i, j, k).a

            'Vonmi2
            sigmaperp2 = resultats_efforts(i, j, k).a / 2 / (resultats_efforts(i, j, k).b + resultats_efforts(i, j, k).a) * FX / resultats_efforts(i, j, k).a / resultats_efforts(i, j, k).apotheme / Sqrt(2) + MY / resultats_efforts(i, j, k).b / resultats_efforts(i, j, k).a / resultats_efforts(i, j, k).apotheme / Sqrt(2)
            tauperp3 = FY / 2 / resultats_efforts(i, j, k).apotheme / resultats_efforts(i, j, k).a + MX / resultats_efforts(i, j, k).apotheme / (resultats_efforts(i, j, k).b + resultats_efforts(i, j, k).a) / resultats_efforts(i, j, k).b
        End If

        If resultats_efforts(i, j, k).normale = "Z" And resultats_efforts(i, j, k).nombre = 4 Then
            'Vonmi1
            sigma = resultats_efforts(i, j, k).b / 2 / (resultats_efforts(i, j, k).b + resultats_efforts(i, j, k).a) * Fz / resultats_efforts(i, j, k).b / resultats_efforts(i, j, k).apotheme / Sqrt(2) + MX / resultats_efforts(i, j, k).a / resultats_efforts(i, j, k).b / resultats_efforts(i, j, k).apotheme / Sqrt(2)
            tauperp2 = FX / 2 / resultats_efforts(i, j, k).apotheme / resultats_efforts(i, j, k).b + Mz / resultats_efforts(i, j, k).apotheme / (resultats_efforts(i, j, k).b + resultats_efforts(i, j, k).a) / resultats_efforts(i, j, k).a

            'Vonmi2
            sigmaperp2 = resultats_efforts(i, j, k).a / 2 / (resultats_efforts(i, j, k).b + resultats_efforts(i, j, k).a) * Fz / resultats_efforts(i, j, k).a / resultats_efforts(i, j, k).apotheme / Sqrt(2) + MY / resultats_efforts(i, j, k).b / resultats_efforts(i, j, k).a / resultats_efforts(i, j, k).apotheme / Sqrt(2)
            tauperp3 = FY / 2 / resultats_efforts(i, j, k).apotheme / resultats_efforts(i, j, k).a + Mz / resultats_efforts(i, j, k).apotheme / (resultats_efforts(i, j, k).b + resultats_efforts(i, j, k).a) / resultats_efforts(i, j, k).b
        End If

        If resultats_efforts(i, j, k).normale = "Y" And resultats_efforts(i, j, k).nombre = 4 Then
            'Vonmi1
            sigma = resultats_efforts(i, j, k).b / 2 / (resultats_efforts(i, j, k).b + resultats_efforts(i, j, k).a) * FY / resultats_efforts(i, j, k).b / resultats_efforts(i, j, k).apotheme / Sqrt(2) + Mz / resultats_efforts(i, j, k).a / resultats_efforts(i, j, k).b / resultats_efforts(i, j, k).apotheme / Sqrt(2)
            tauperp2 = Fz / 2 / resultats_efforts(i, j, k).apotheme / resultats_efforts(i, j, k).b + MY / resultats_efforts(i, j, k).apotheme / (resultats_efforts(i, j, k).b + resultats_efforts(i, j, k).a) / resultats_efforts(i, j, k).a

            'Vonmi2
            sigmaperp2 = resultats_efforts(i, j, k).a / 2 / (resultats_efforts(i, j, k).b + resultats_efforts(i, j, k).a) * FY / resultats_efforts(i, j, k).a / resultats_efforts(i, j, k).apotheme / Sqrt(2) + MX / resultats_efforts(i, j, k).b / resultats_efforts(i, j, k).a / resultats_efforts(i, j, k).apotheme / Sqrt(2)
            tauperp3 = FX / 2 / resultats_efforts(i, j, k).apotheme / resultats_efforts(i, j, k).a + MY / resultats_efforts(i, j, k).apotheme / (resultats_efforts(i, j, k).b + resultats_efforts(i, j, k).a) / resultats_efforts(i, j, k).b
        End If

        ' The perpendicular shear is set equal to the perpendicular normal stress, since both are
        ' the same 1/√2 projection of the throat stress. Layouts matched by none of the branches
        ' above reach this point with every stress at 0.
        sigmaperp1 = sigma
        sigmaperp3 = sigmaperp2

        ' Equivalent stress β·√(σ⊥² + 3(τ⊥² + τ∥²)). For example, σ = 50, τ∥ = 20 and β = 0.8 give
        ' √(2500 + 3·2900) = √11200 ≈ 105.8, times 0.8 ≈ 84.7. In two-weld layouts sigmaperp2 and
        ' tauperp3 stay 0, so Vonmi2 is 0.
        Vonmi1 = beta_soudure * Sqrt(sigma ^ 2 + 3 * (sigmaperp1 ^ 2 + tauperp2 ^ 2))
        Vonmi2 = beta_soudure * Sqrt(sigmaperp2 ^ 2 + 3 * (sigmaperp3 ^ 2 + tauperp3 ^ 2))

        ' The larger set is reported together with its components. On a tie, zero included, the
        ' second set is kept.
        If Vonmi1 > Vonmi2 Then
            Vonmi = Vonmi1
            sigmaperp = sigma
            tauperp = sigmaperp1
            taupara = tauperp2
        End If

        If Vonmi1 <= Vonmi2 Then
            Vonmi = Vonmi2
            sigmaperp = sigmaperp2
            tauperp = sigmaperp3
            taupara = tauperp3
        End If

        resultats_efforts(i, j, k).sigma_perp = sigmaperp
        resultats_efforts(i, j, k).to_perp = tauperp
        resultats_efforts(i, j, k).to_para = taupara
        resultats_efforts(i, j, k).contrainte_soudure = Vonmi
        ' Through calcul_assemblages, contrainte_adm_soudure already carries the RCC-M level
        ' factor, so the ratio reflects that level. The single-joint path uses r's value as given.
        resultats_efforts(i, j, k).ratio_soudure = Vonmi / resultats_efforts(i, j, k).contrainte_adm_soudure
        ' Bolt outputs are cleared so a joint switched from bolts to welds keeps no old bolt
        ' values.
        resultats_efforts(i, j, k).diametre = ""
        resultats_efforts(i, j, k).traction = 0.0
        resultats_efforts(i, j, k).cisaillement = 0.0
        resultats_efforts(i, j, k).contrainte_traction = 0.0
        resultats_efforts(i, j, k).contrainte_cisaillement = 0.0
        resultats_efforts(i, j, k).ratio_boulon_traction = 0.0
        resultats_efforts(i, j, k).ratio_boulon_cisaillement = 0.0
        resultats_efforts(i, j, k).ratio_boulon_combine = 0.0

    End Sub

End Module
