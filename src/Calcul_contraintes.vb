' Computes utilisation ratios for one bar end and one case: axial, bending and shear stresses over
' allowables from the active code, RCC-M or CODETI. niveau_code(cas) picks the allowable level.
' The compression allowable Rcm comes from a slenderness check against an Euler limit. RCC-M adds
' interaction formulas. max6 or max4 then reduces the active set into ratio_max in
' resultats_contraintes.
Option Strict Off
Option Explicit On
Module Calcul_contraintes
	
	
	Public Sub calculs_ratio_code(ByVal bcl1 As Integer, ByVal indice As Integer, ByVal cas As Integer)
		
		Dim W1, W2, Cxy As Double
		Dim Fl_pl, Fl_el As Double
		
		Dim Eulerien As Double
		
		Dim N_0 As Integer
		
		' End 2 flips the sign of the stored forces so both ends are read in one convention.
		If indice = 1 Then N_0 = 1
		If indice = 2 Then N_0 = -1
		
		Dim Nx, Mfy, Mfz As Double
		
		Nx = N_0 * resultats_contraintes(bcl1, indice, cas).Axial
		Mfy = N_0 * resultats_contraintes(bcl1, indice, cas).FlexionY
		Mfz = N_0 * resultats_contraintes(bcl1, indice, cas).FlexionZ
		Cxy = resultats_contraintes(bcl1, indice, cas).cisaillement

		' déterminer contraintes admissibles pour les autres codes
		Dim smp, spm, Sem As Double, coef_conc As Double, coef_fz As Double
		Dim Rcm As Double
		
		' ajout des caractéristiques RCCM
		If activation_code = "RCC-M" Then
			'gestion du niveau de classe pression
			If niveau_code(cas) = "0AB" Then coef_fz = 1
			If niveau_code(cas) = "C" Then coef_fz = 4 / 3
			If niveau_code(cas) = "D" Then coef_fz = 1.66
			'contraintes admissibles rccm
			Sem = coef_fz * Math.Min(0.6 * données_barres(bcl1).ELASTIQUE, 0.5 * données_barres(bcl1).RUPTURE)
			' With yield 235 and rupture 360 at level 0AB, Sem is min(141, 180) = 141 and smp is
			' min(94, 118.8) = 94. spm reuses Sem.
			smp = coef_fz * Math.Min(0.4 * données_barres(bcl1).ELASTIQUE, 0.33 * données_barres(bcl1).RUPTURE)
			'contraintes admissibles ETI
			spm = Sem
		End If


		Dim ii As Integer
		' Every CODETI allowable is a multiple of the bar's f. The exceptionnel level lifts spm
		' and coef_conc to 1.33 f and smp to 0.66 f.
		If activation_code = "CODETI" Then
			ii = bcl1
			If niveau_code(cas) = "normal" Then
				Sem = données_barres(ii).f
				smp = 0.5 * données_barres(ii).f
				spm = données_barres(ii).f
				coef_conc = données_barres(ii).f
			End If
			If niveau_code(cas) = "exceptionnel" Then
				Sem = données_barres(ii).f
				smp = 0.66 * données_barres(ii).f
				spm = 1.33 * données_barres(ii).f
				coef_conc = 1.33 * données_barres(ii).f
			End If
			' coef_fz of 1 leaves the buckling terms below unscaled under CODETI.
			coef_fz = 1
		End If

		' Paramètres généraux
		W1 = 0.85
		W2 = 0.85

		'longueur de set euler
		Eulerien = Math.Sqrt(19.739208802178716 * données_barres(bcl1).YOUNG / données_barres(bcl1).ELASTIQUE)

		Dim rght_y, rght_z As Double


		' Radii of gyration come from inertia over area. Slenderness is effective length over
		' radius, so 0.7 × 3000 over a radius of 30 gives 70.
		rght_y = Math.Sqrt(données_barres(bcl1).IY / données_barres(bcl1).AX)
		rght_z = Math.Sqrt(données_barres(bcl1).IZ / données_barres(bcl1).AX)


		Dim x_li_y, x_li_z As Double

		x_li_y = données_barres(bcl1).coef_flamb * données_barres(bcl1).long_flamb / rght_y
		x_li_z = données_barres(bcl1).coef_flamb * données_barres(bcl1).long_flamb / rght_z

		' résistance RCCM au flambement
		Fl_pl = coef_fz * 12 * 9.869604401089358 * données_barres(bcl1).YOUNG / 23 / x_li_y ^ 2
		' Fl_pl uses the y slenderness and Fl_el the z one. They cap Rcm past the Euler limit and
		' feed the amplification terms of formula I-2-0.
		Fl_el = coef_fz * 12 * 9.869604401089358 * données_barres(bcl1).YOUNG / 23 / x_li_z ^ 2

		' flambement // Rcm est la valeur admissible en compression
		If Math.Max(x_li_y, x_li_z) <= Eulerien Then
			' At slenderness equal to the limit the divisor is 5/3 + 3/8 − 1/8 = 23/12 and the
			' numerator halves. Both branches then give 6/23 of yield times coef_fz, so Rcm stays
			' continuous.
			Rcm = coef_fz * (1 - Math.Max(x_li_y, x_li_z) ^ 2 / 2 / Eulerien ^ 2) * données_barres(bcl1).ELASTIQUE / (5 / 3 + 3 * Math.Max(x_li_y, x_li_z) / 8 / Eulerien - Math.Max(x_li_y, x_li_z) ^ 3 / 8 / Eulerien ^ 3)
		Else
			Rcm = Math.Min(Fl_pl, Fl_el)
		End If

		' Positive Nx is treated as compression against Rcm and negative Nx against spm.
		resultats_contraintes(bcl1, indice, cas).ratio_axial = Math.Abs(Nx) / CDbl(IIf(Nx < 0, spm, Rcm))
		' Bending adds the absolute y and z moments before dividing by Sem.
		resultats_contraintes(bcl1, indice, cas).ratio_flexion = (Math.Abs(Mfy) + Math.Abs(Mfz)) / Sem
		resultats_contraintes(bcl1, indice, cas).ratio_cisaillement = Cxy / smp

		' The three branches split on Nx sign and the 0.15 threshold, and each zeroes the formulas
		' it does not use. Nx of exactly 0 matches none, so ratio_20 to ratio_22 keep their
		' previous values.
		If activation_code = "RCC-M" Then
			' élimination de la traction ajoutée le 19 mars 2004 avec vérification initiale
			If resultats_contraintes(bcl1, indice, cas).ratio_axial > 0.15 And Nx > 0 Then
				' on calcule la formule I-2-0
				resultats_contraintes(bcl1, indice, cas).ratio_20 = resultats_contraintes(bcl1, indice, cas).ratio_axial + W1 * Math.Abs(Mfy) / (1 - Math.Abs(Nx) / Fl_pl) / Sem + W2 * Math.Abs(Mfz) / (1 - Math.Abs(Nx) / Fl_el) / Sem
				' on calcule la formule I-2-1
				resultats_contraintes(bcl1, indice, cas).ratio_21 = Math.Abs(Nx) / spm + resultats_contraintes(bcl1, indice, cas).ratio_flexion
				resultats_contraintes(bcl1, indice, cas).ratio_22 = 0
			End If
			' on cherche à savoir si le ratio axial <= 0.15
			If resultats_contraintes(bcl1, indice, cas).ratio_axial <= 0.15 And Nx > 0 Then
				resultats_contraintes(bcl1, indice, cas).ratio_20 = 0
				resultats_contraintes(bcl1, indice, cas).ratio_21 = 0
				' Light compression replaces the amplified interaction with a plain sum of the
				' axial and bending ratios.
				resultats_contraintes(bcl1, indice, cas).ratio_22 = resultats_contraintes(bcl1, indice, cas).ratio_axial + resultats_contraintes(bcl1, indice, cas).ratio_flexion
			End If

			If Nx < 0 Then
				resultats_contraintes(bcl1, indice, cas).ratio_20 = 0
				' For negative Nx, only ratio_21 carries the sum.
				resultats_contraintes(bcl1, indice, cas).ratio_21 = resultats_contraintes(bcl1, indice, cas).ratio_axial + resultats_contraintes(bcl1, indice, cas).ratio_flexion
				resultats_contraintes(bcl1, indice, cas).ratio_22 = 0
			End If


			'majoration extremum ratio
			resultats_contraintes(bcl1, indice, cas).ratio_max = max6(resultats_contraintes(bcl1, indice, cas).ratio_axial, resultats_contraintes(bcl1, indice, cas).ratio_flexion, resultats_contraintes(bcl1, indice, cas).ratio_cisaillement, resultats_contraintes(bcl1, indice, cas).ratio_20, resultats_contraintes(bcl1, indice, cas).ratio_21, resultats_contraintes(bcl1, indice, cas).ratio_22)
		End If
		' ratios CODETI
		If activation_code = "CODETI" Then
			' With Nx 10, Mfy 20, Mfz 30 and coef_conc 120, ratio_combine is 0.5.
			resultats_contraintes(bcl1, indice, cas).ratio_combine = (Math.Abs(Nx) + Math.Abs(Mfy) + Math.Abs(Mfz)) / coef_conc
			resultats_contraintes(bcl1, indice, cas).ratio_max = max4(resultats_contraintes(bcl1, indice, cas).ratio_axial, resultats_contraintes(bcl1, indice, cas).ratio_flexion, resultats_contraintes(bcl1, indice, cas).ratio_cisaillement, resultats_contraintes(bcl1, indice, cas).ratio_combine)
		End If
	End Sub

	''' <summary>
	''' Pairwise Math.Max over four values; used for the CODETI set.
	''' </summary>
	Private Function max4(ByVal a As Double, ByVal b As Double, ByVal c As Double, ByVal d As Double) As Double
		Dim eab As Double

		Dim mx_ab As Double = Math.Max(a, b)
		Dim mx_cd As Double = Math.Max(c, d)
		eab = Math.Max(mx_ab, mx_cd)

		max4 = eab
	End Function

	''' <summary>
	''' Same pairwise reduction over the six RCC-M ratios.
	''' </summary>
	Private Function max6(ByVal a As Double, ByVal b As Double, ByVal c As Double, ByVal d As Double, ByVal e As Double, ByVal f As Double) As Double
		Dim eab As Double

		Dim mx_ab As Double = Math.Max(a, b)
		Dim mx_cd As Double = Math.Max(c, d)
		Dim mx_ef As Double = Math.Max(e, f)
		eab = Math.Max(Math.Max(mx_ab, mx_cd), mx_ef)

		max6 = eab
	End Function
	
	
End Module
