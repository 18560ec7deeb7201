' For every node and every load case or combination, stores the absolute X, Y and Z displacements
' divided by the shortest connected bar length over 700, with that divisor capped at 2.
Option Strict Off
Option Explicit On
Module Calcul_Déplacements
	
	Public Sub calculs_ratio_deplacements()
		
		Dim noeud, barre, combi As Integer
		Dim long_min As Double
		
		For noeud = 1 To nombre_noeuds
			
			' détermination de la plus petite portée
			long_min = 2
			For barre = 1 To nombre_barres
				' A bar counts when either end matches the node number and its code_image is not
				' 70. With no such bar the divisor stays 2; a 1050 length gives 1.5.
				If (données_noeuds(noeud).Numero = CInt(données_barres(barre).Noeud1) Or données_noeuds(noeud).Numero = CInt(données_barres(barre).Noeud2)) And Not données_barres(barre).code_image = 70 Then long_min = Math.Min(Math.Min(long_min, données_barres(barre).longueur / 700), 2)
			Next barre
			' détermination des flèches
			For combi = 1 To nombre_charges + nombre_combis
				resultats_deplacements(noeud, combi).ratio_dx = Math.Abs(resultats_deplacements(noeud, combi).DX / long_min)
				resultats_deplacements(noeud, combi).ratio_dy = Math.Abs(resultats_deplacements(noeud, combi).DY / long_min)
				resultats_deplacements(noeud, combi).ratio_dz = Math.Abs(resultats_deplacements(noeud, combi).DZ / long_min)
			Next combi
		Next noeud
	End Sub
End Module
