Module Charpente_calcul
    Dim z0, zmin As Double
    Dim w1_vent1, w2_vent1, w3_vent1, w4_vent1, w5_vent1, w6_vent1, w7_vent1, w8_vent1 As Double 'Six cas de vent
    Dim w1_vent2, w2_vent2, w3_vent2, w4_vent2, w5_vent2, w6_vent2, w7_vent2, w8_vent2 As Double
    Dim w1_vent3, w2_vent3, w3_vent3, w4_vent3, w5_vent3, w6_vent3, w7_vent3, w8_vent3 As Double
    Dim w1_vent4, w2_vent4, w3_vent4, w4_vent4, w5_vent4, w6_vent4, w7_vent4, w8_vent4 As Double
    Dim w1_vent5, w2_vent5, w3_vent5, w4_vent5, w5_vent5, w6_vent5, w7_vent5, w8_vent5 As Double
    Dim w1_vent6, w2_vent6, w3_vent6, w4_vent6, w5_vent6, w6_vent6, w7_vent6, w8_vent6 As Double

    Public Sub calcul_charpente()
        calcul_vent()
        charges_G = c_g * 10 * c_entraxe / 1000
        charges_Sk = c_sk * 10 * c_entraxe / 1000
        charges_Sad = c_sad * 10 * c_entraxe / 1000
        creation_fichier()
    End Sub

    Private Sub calcul_vent()

        'Détermination du coefficient de pression dynamique qp
        If c_rugosite = 0 Then
            z0 = 0.005
            zmin = 1
        End If
        If c_rugosite = 1 Then
            z0 = 0.05
            zmin = 2
        End If
        If c_rugosite = 2 Then
            z0 = 0.2
            zmin = 5
        End If
        If c_rugosite = 3 Then
            z0 = 0.5
            zmin = 9
        End If
        If c_rugosite = 4 Then
            z0 = 1.0
            zmin = 15
        End If

        Dim cpe1_0_aire, cpe8_0_aire, cpev_0, cpev_90 As Double
        Dim cpe2_0_aire_min, cpe3_0_aire_min, cpe4_0_aire_min, cpe5_0_aire_min, cpe6_0_aire_min, cpe7_0_aire_min, cpe8_0_aire_min, cpe8_90_aire_min As Double
        Dim cpe2_0_aire_max, cpe3_0_aire_max, cpe4_0_aire_max, cpe5_0_aire_max, cpe6_0_aire_max, cpe7_0_aire_max As Double
        Dim cpe2_90_aire_max, cpe3_90_aire_max, cpe4_90_aire_max, cpe5_90_aire_max As Double
        Dim cpeF_min, cpeF_max, cpeG_min, cpeG_max, cpeH_min, cpeH_max, cpeI_min, cpeI_max, cpeJ_min, cpeJ_max As Double
        Dim cpe_2_3_4_5_90, cpe_2_3_4_5_0, cpe_6_7_90, cpe_6_7_0 As Double
        Dim hauteur_ref As Double

        If c_hauteur < zmin Then
            hauteur_ref = zmin
        End If
        If c_hauteur >= zmin Then
            hauteur_ref = c_hauteur
        End If
        qp = (1 + 7 / c_orographie / Math.Log(hauteur_ref / z0)) * 1.225 / 2 * (0.19 * (z0 / 0.05) ^ 0.07 * Math.Log(hauteur_ref / z0)) ^ 2 * c_orographie ^ 2 * c_vbase ^ 2
        If Math.Min(2 * c_hauteur, c_longueur) / 10 > Math.Min(2 * c_hauteur, c_largeur) / 4 Then
            MsgBox("Problème de dimensions entre largeur et longueur du bâtiment.", MsgBoxStyle.OkOnly)
        End If

        Dim longueur_aire As Double = c_longueur * c_hauteur
        Dim ratio_aire As Double = interpol_hd(c_hauteur / c_largeur, 0.7, 0.8, 0.8)
        cpe1_0_aire = 1
        Dim ratio_u As Double = interpol_hd(c_hauteur / c_largeur, -0.3, -0.5, -0.7)
        cpe8_0_aire = ratio_u
        cpe1_0 = interpol_aire(longueur_aire, cpe1_0_aire, ratio_aire)
        cpe8_0 = interpol_aire(longueur_aire, cpe8_0_aire, ratio_u)

        Dim largeur_aire As Double = c_largeur * c_hauteur
        Dim Bu_90 As Double = Math.Min(2 * c_hauteur, c_largeur)
        cpe1min_90 = interpol_aire(largeur_aire, -1.4, -1.2)
        cpe8min_90 = cpe1min_90
        If Bu_90 < c_longueur Then
            cpe1max_90 = -0.5
        End If
        If Bu_90 >= c_longueur And Bu_90 < 5 * c_longueur Then
            cpe1max_90 = interpol_aire(largeur_aire, -1.1, -0.8)
        End If
        If Bu_90 >= 5 * c_longueur Then
            cpe1max_90 = cpe1min_90
        End If
        cpe8max_90 = cpe1max_90


        Dim longueur_aire2 As Double = c_longueur * c_hauteur
        If c_angle >= 5 And c_angle < 15 Then
            cpe2_0_aire_min = interpol_angle(c_angle, -1.7, -0.9)
            cpe3_0_aire_min = interpol_angle(c_angle, -2.5, -2.0)
            cpe4_0_aire_min = interpol_angle(c_angle, -1.2, -0.8)
            cpe5_0_aire_min = interpol_angle(c_angle, -2.0, -1.5)
            cpe6_0_aire_min = interpol_angle(c_angle, -0.6, -0.3)
            cpe7_0_aire_min = interpol_angle(c_angle, -1.2, -0.3)
            cpev_0 = interpol_angle(c_angle, -0.6, -0.4)
            cpe8_0_aire_min = cpev_0
            cpev_90 = interpol_angle(c_angle, -0.6, -1.0)
            cpe8_90_aire_min = interpol_angle(c_angle, -0.6, -1.5)
            cpe3_0_aire_max = interpol_angle(c_angle, 0.0, 0.2)
            cpe2_0_aire_max = cpe3_0_aire_max
            cpe5_0_aire_max = interpol_angle(c_angle, 0.0, 0.2)
            cpe4_0_aire_max = cpe5_0_aire_max
            cpe6_0_aire_max = interpol_angle(c_angle, 0.0, 0.2)
            cpe7_0_aire_max = cpe6_0_aire_max
            cpe3_90_aire_max = interpol_angle(c_angle, 0.2, 0.0)
            cpe2_90_aire_max = cpe3_90_aire_max
            cpe5_90_aire_max = interpol_angle(c_angle, 0.2, 0.0)
            cpe4_90_aire_max = cpe5_90_aire_max
        End If
        If c_angle >= 15 And c_angle < 30 Then
            cpe2_0_aire_min = interpol_angle(c_angle, -0.9, -0.5)
            cpe3_0_aire_min = interpol_angle(c_angle, -2.0, -1.5)
            cpe4_0_aire_min = interpol_angle(c_angle, -0.8, -0.5)
            cpe5_0_aire_min = -1.5
            cpe6_0_aire_min = interpol_angle(c_angle, -0.3, -0.2)
            cpe7_0_aire_min = cpe6_0_aire_min
            cpev_0 = -0.4
            cpe8_0_aire_min = cpev_0
            cpev_90 = interpol_angle(c_angle, -1.0, -0.5)
            cpe8_90_aire_min = interpol_angle(c_angle, -1.5, -0.5)
            cpe3_0_aire_max = interpol_angle(c_angle, 0.2, 0.7)
            cpe2_0_aire_max = cpe3_0_aire_max
            cpe5_0_aire_max = interpol_angle(c_angle, 0.2, 0.7)
            cpe4_0_aire_max = cpe5_0_aire_max
            cpe6_0_aire_max = interpol_angle(c_angle, 0.2, 0.4)
            cpe7_0_aire_max = cpe6_0_aire_max
            cpe3_90_aire_max = 0.0
            cpe2_90_aire_max = 0.0
            cpe5_90_aire_max = 0.0
            cpe4_90_aire_max = 0.0
        End If
        If c_angle >= 30 And c_angle < 45 Then
            cpe2_0_aire_min = interpol_angle(c_angle, -0.5, 0.0)
            cpe3_0_aire_min = interpol_angle(c_angle, -1.5, 0.0)
            cpe4_0_aire_min = interpol_angle(c_angle, -0.5, 0.0)
            cpe5_0_aire_min = interpol_angle(c_angle, -1.5, 0.0)
            cpe6_0_aire_min = interpol_angle(c_angle, -0.2, 0.0)
            cpe7_0_aire_min = cpe6_0_aire_min
            cpev_0 = interpol_angle(c_angle, -0.4, -0.2)
            cpe8_0_aire_min = cpev_0
            cpev_90 = interpol_angle(c_angle, -0.5, -0.3)
            cpe8_90_aire_min = cpev_90
            cpe3_0_aire_max = 0.7
            cpe2_0_aire_max = 0.7
            cpe5_0_aire_max = 0.7
            cpe4_0_aire_max = 0.7
            cpe6_0_aire_max = interpol_angle(c_angle, 0.4, 0.6)
            cpe7_0_aire_max = cpe6_0_aire_max
            cpe3_90_aire_max = 0.0
            cpe2_90_aire_max = 0.0
            cpe5_90_aire_max = 0.0
            cpe4_90_aire_max = 0.0
        End If
        If c_angle >= 45 And c_angle < 60 Then
            cpe2_0_aire_min = 0.7
            cpe3_0_aire_min = 0.7
            cpe4_0_aire_min = 0.7
            cpe5_0_aire_min = 0.7
            cpe6_0_aire_min = interpol_angle(c_angle, 0.6, 0.7)
            cpe7_0_aire_min = cpe6_0_aire_min
            cpev_0 = -0.2
            cpe8_0_aire_min = -0.2
            cpev_90 = -0.3
            cpe8_90_aire_min = -0.3
            cpe3_0_aire_max = 0.7
            cpe2_0_aire_max = 0.7
            cpe5_0_aire_max = 0.7
            cpe4_0_aire_max = 0.7
            cpe6_0_aire_max = interpol_angle(c_angle, 0.6, 0.7)
            cpe7_0_aire_max = cpe6_0_aire_max
            cpe3_90_aire_max = -0.2
            cpe2_90_aire_max = -0.2
            cpe5_90_aire_max = -0.3
            cpe4_90_aire_max = -0.3
        End If
        If c_angle >= 60 And c_angle <= 75 Then
            cpe2_0_aire_min = interpol_angle(c_angle, 0.7, 0.8)
            cpe3_0_aire_min = cpe2_0_aire_min
            cpe4_0_aire_min = interpol_angle(c_angle, 0.7, 0.8)
            cpe5_0_aire_min = cpe4_0_aire_min
            cpe6_0_aire_min = interpol_angle(c_angle, 0.7, 0.8)
            cpe7_0_aire_min = cpe6_0_aire_min
            cpev_0 = -0.2
            cpe8_0_aire_min = -0.2
            cpev_90 = -0.3
            cpe8_90_aire_min = -0.3
            cpe3_0_aire_max = interpol_angle(c_angle, 0.7, 0.8)
            cpe2_0_aire_max = cpe3_0_aire_max
            cpe5_0_aire_max = interpol_angle(c_angle, 0.7, 0.8)
            cpe4_0_aire_max = cpe5_0_aire_max
            cpe6_0_aire_max = interpol_angle(c_angle, 0.7, 0.8)
            cpe7_0_aire_max = cpe6_0_aire_max
            cpe3_90_aire_max = -0.2
            cpe2_90_aire_max = -0.2
            cpe5_90_aire_max = -0.3
            cpe4_90_aire_max = -0.3
        End If
        cpeF_min = interpol_aire(longueur_aire2, cpe3_0_aire_min, cpe2_0_aire_min)
        cpeF_max = interpol_aire(longueur_aire2, cpe2_0_aire_max, cpe3_0_aire_max)
        cpeG_min = interpol_aire(longueur_aire2, cpe5_0_aire_min, cpe4_0_aire_min)
        cpeG_max = interpol_aire(longueur_aire2, cpe4_0_aire_max, cpe5_0_aire_max)
        cpeH_min = interpol_aire(longueur_aire2, cpe7_0_aire_min, cpe6_0_aire_min)
        cpeH_max = interpol_aire(longueur_aire2, cpe7_0_aire_max, cpe6_0_aire_max)
        cpeI_min = interpol_aire(longueur_aire2, cpe8_0_aire_min, cpev_0)
        cpeI_max = interpol_aire(longueur_aire2, cpe2_90_aire_max, cpe3_90_aire_max)
        cpeJ_min = interpol_aire(longueur_aire2, cpe8_90_aire_min, cpev_90)
        cpeJ_max = interpol_aire(longueur_aire2, cpe4_90_aire_max, cpe5_90_aire_max)
        cpe2min_0 = Math.Min(cpeF_min, cpeG_min)
        cpe2max_0 = Math.Max(cpeF_max, cpeG_max)
        cpe3min_0 = cpeH_min
        cpe3max_0 = cpeH_max
        cpe4min_0 = cpeH_min
        cpe4max_0 = cpeH_max
        cpe5min_0 = cpeJ_min
        cpe5max_0 = cpeJ_max
        cpe6min_0 = cpeI_min
        cpe6max_0 = cpeI_max
        cpe7min_0 = cpeI_min
        cpe7max_0 = cpeI_max

        Dim largeur_aire2 As Double = c_largeur * c_hauteur
        'Cas de vent sur la largeur du bâtiment
        Dim aire_2_3_4_5_90 As Double = interpol_angle2(c_angle, -1.6, -1.3, -1.1, -1.1, -1.1, -1.1)
        Dim aire_2_3_4_5_90_2 As Double = interpol_angle2(c_angle, -2.2, -2.0, -1.5, -1.5, -1.5, -1.5)
        Dim aire_2_3_4_5_0 As Double = interpol_angle2(c_angle, -1.3, -1.3, -1.4, -1.4, -1.2, -1.2)
        Dim aire_2_3_4_5_0_2 As Double = -2.0
        Dim aire_6_7_90 As Double = interpol_angle2(c_angle, -0.7, -0.6, -0.8, -0.9, -0.8, -0.8)
        Dim aire_6_7_90_2 As Double = interpol_angle2(c_angle, -1.2, -1.2, -1.2, -1.2, -1.0, -1.0)
        Dim aire_6_7_0 As Double = interpol_angle2(c_angle, -0.6, -0.5, -0.5, -0.5, -0.5, -0.5)
        Dim aire_6_7_0_2 As Double = aire_6_7_0
        cpe_2_3_4_5_90 = interpol_aire(largeur_aire2, aire_2_3_4_5_90_2, aire_2_3_4_5_90)
        cpe_2_3_4_5_0 = interpol_aire(largeur_aire2, aire_2_3_4_5_0_2, aire_2_3_4_5_0)
        cpe_6_7_90 = interpol_aire(largeur_aire2, aire_6_7_90_2, aire_6_7_90)
        cpe_6_7_0 = interpol_aire(largeur_aire2, aire_6_7_0_2, aire_6_7_0)
        cpe2min_90 = Math.Min(cpe_2_3_4_5_90, Math.Min(cpe_6_7_90, cpe_6_7_0))
        cpe2max_90 = Math.Max(cpe_2_3_4_5_90, Math.Max(cpe_6_7_90, cpe_6_7_0))
        cpe3min_90 = cpe2min_90
        cpe3max_90 = cpe2max_90
        cpe4min_90 = Math.Min(cpe_2_3_4_5_0, Math.Min(cpe_6_7_90, cpe_6_7_0))
        cpe4max_90 = Math.Max(cpe_2_3_4_5_0, Math.Max(cpe_6_7_90, cpe_6_7_0))
        cpe5min_90 = cpe4min_90
        cpe5max_90 = cpe4max_90
        cpe6min_90 = cpe4min_90
        cpe6max_90 = cpe4max_90
        cpe7min_90 = cpe2min_90
        cpe7max_90 = cpe2max_90

        correlation_0 = interpol_correlation(c_hauteur / c_largeur)
        correlation_90 = interpol_correlation(c_hauteur / c_longueur)

        'Combinaisons de charge pour le vent normal: 4
        w1_vent1 = correlation_0 * (cpe1_0 + 0.3) * qp * c_entraxe / 1000
        w2_vent1 = correlation_0 * (cpe2max_0 + 0.3) * qp * c_entraxe / 1000
        w3_vent1 = correlation_0 * (cpe3max_0 + 0.3) * qp * c_entraxe / 1000
        w4_vent1 = correlation_0 * (cpe4max_0 + 0.3) * qp * c_entraxe / 1000
        w5_vent1 = correlation_0 * (cpe5max_0 + 0.3) * qp * c_entraxe / 1000
        w6_vent1 = correlation_0 * (cpe6max_0 + 0.3) * qp * c_entraxe / 1000
        w7_vent1 = correlation_0 * (cpe7max_0 + 0.3) * qp * c_entraxe / 1000
        w8_vent1 = correlation_0 * (cpe8_0 + 0.3) * qp * c_entraxe / 1000
        w1_vent2 = correlation_0 * (cpe1_0 - 0.2) * qp * c_entraxe / 1000
        w2_vent2 = correlation_0 * (cpe2min_0 - 0.2) * qp * c_entraxe / 1000
        w3_vent2 = correlation_0 * (cpe3min_0 - 0.2) * qp * c_entraxe / 1000
        w4_vent2 = correlation_0 * (cpe4min_0 - 0.2) * qp * c_entraxe / 1000
        w5_vent2 = correlation_0 * (cpe5min_0 - 0.2) * qp * c_entraxe / 1000
        w6_vent2 = correlation_0 * (cpe6min_0 - 0.2) * qp * c_entraxe / 1000
        w7_vent2 = correlation_0 * (cpe7min_0 - 0.2) * qp * c_entraxe / 1000
        w8_vent2 = correlation_0 * (cpe8_0 - 0.2) * qp * c_entraxe / 1000
        w1_vent3 = correlation_90 * (cpe1max_90 + 0.3) * qp * c_entraxe / 1000
        w2_vent3 = correlation_90 * (cpe2max_90 + 0.3) * qp * c_entraxe / 1000
        w3_vent3 = correlation_90 * (cpe3max_90 + 0.3) * qp * c_entraxe / 1000
        w4_vent3 = correlation_90 * (cpe4max_90 + 0.3) * qp * c_entraxe / 1000
        w5_vent3 = correlation_90 * (cpe5max_90 + 0.3) * qp * c_entraxe / 1000
        w6_vent3 = correlation_90 * (cpe6max_90 + 0.3) * qp * c_entraxe / 1000
        w7_vent3 = correlation_90 * (cpe7max_90 + 0.3) * qp * c_entraxe / 1000
        w8_vent3 = correlation_90 * (cpe8max_90 + 0.3) * qp * c_entraxe / 1000
        w1_vent4 = correlation_90 * (cpe1min_90 - 0.2) * qp * c_entraxe / 1000
        w2_vent4 = correlation_90 * (cpe2min_90 - 0.2) * qp * c_entraxe / 1000
        w3_vent4 = correlation_90 * (cpe3min_90 - 0.2) * qp * c_entraxe / 1000
        w4_vent4 = correlation_90 * (cpe4min_90 - 0.2) * qp * c_entraxe / 1000
        w5_vent4 = correlation_90 * (cpe5min_90 - 0.2) * qp * c_entraxe / 1000
        w6_vent4 = correlation_90 * (cpe6min_90 - 0.2) * qp * c_entraxe / 1000
        w7_vent4 = correlation_90 * (cpe7min_90 - 0.2) * qp * c_entraxe / 1000
        w8_vent4 = correlation_90 * (cpe8min_90 - 0.2) * qp * c_entraxe / 1000

        'Combinaisons de charge pour le vent accidentel: 2
        w1_vent5 = correlation_0 * (cpe1_0 - 0.72) * qp * c_entraxe / 1000
        w2_vent5 = correlation_0 * (cpe2min_0 - 0.72) * qp * c_entraxe / 1000
        w3_vent5 = correlation_0 * (cpe3min_0 - 0.72) * qp * c_entraxe / 1000
        w4_vent5 = correlation_0 * (cpe4min_0 - 0.72) * qp * c_entraxe / 1000
        w5_vent5 = correlation_0 * (cpe5min_0 - 0.72) * qp * c_entraxe / 1000
        w6_vent5 = correlation_0 * (cpe6min_0 - 0.72) * qp * c_entraxe / 1000
        w7_vent5 = correlation_0 * (cpe7min_0 - 0.72) * qp * c_entraxe / 1000
        w8_vent5 = correlation_0 * (cpe8_0 - 0.72) * qp * c_entraxe / 1000
        w1_vent6 = correlation_90 * (cpe1min_90 - 0.72) * qp * c_entraxe / 1000
        w2_vent6 = correlation_90 * (cpe2min_90 - 0.72) * qp * c_entraxe / 1000
        w3_vent6 = correlation_90 * (cpe3min_90 - 0.72) * qp * c_entraxe / 1000
        w4_vent6 = correlation_90 * (cpe4min_90 - 0.72) * qp * c_entraxe / 1000
        w5_vent6 = correlation_90 * (cpe5min_90 - 0.72) * qp * c_entraxe / 1000
        w6_vent6 = correlation_90 * (cpe6min_90 - 0.72) * qp * c_entraxe / 1000
        w7_vent6 = correlation_90 * (cpe7min_90 - 0.72) * qp * c_entraxe / 1000
        w8_vent6 = correlation_90 * (cpe8min_90 - 0.72) * qp * c_entraxe / 1000

    End Sub

    Private Function interpol_hd(ByVal ratio As Double, ByVal a As Double, ByVal b As Double, ByVal c As Double) As Double
        If ratio <= 0.25 Then
            interpol_hd = a
        End If
        If ratio > 0.25 And ratio <= 1 Then
            interpol_hd = a + (ratio - 0.25) / 0.75 * (b - a)
        End If
        If ratio > 1 And ratio <= 5 Then
            interpol_hd = b + (ratio - 1) / 4 * (c - b)
        End If
        If ratio > 5 Then
            interpol_hd = c
        End If
    End Function

    Private Function interpol_aire(ByVal aire As Double, ByVal cpe1 As Double, ByVal cpe10 As Double) As Double
        If aire <= 1 Then
            interpol_aire = cpe1
        End If
        If aire > 1 And aire < 10 Then
            interpol_aire = cpe1 - (cpe1 - cpe10) * Math.Log10(aire)
        End If
        If aire >= 10 Then
            interpol_aire = cpe10
        End If
    End Function

    Private Function interpol_angle(ByVal angle As Double, ByVal a As Double, ByVal b As Double) As Double
        If angle >= 5 And angle < 15 Then
            interpol_angle = a + (angle - 5) / 10 * (b - a)
        End If
        If angle >= 15 And angle < 30 Then
            interpol_angle = a + (angle - 15) / 15 * (b - a)
        End If
        If angle >= 30 And angle < 45 Then
            interpol_angle = a + (angle - 30) / 15 * (b - a)
        End If
        If angle >= 45 And angle < 60 Then
            interpol_angle = a + (angle - 45) / 15 * (b - a)
        End If
        If angle >= 60 And angle <= 75 Then
            interpol_angle = a + (angle - 60) / 15 * (b - a)
        End If
    End Function

    Private Function interpol_angle2(ByVal angle As Double, ByVal a As Double, ByVal b As Double, ByVal c As Double, ByVal d As Double, ByVal e As Double, ByVal f As Double) As Double
        If angle >= 5 And angle < 15 Then
            interpol_angle2 = a + (angle - 5) / 10 * (b - a)
        End If
        If angle >= 15 And angle < 30 Then
            interpol_angle2 = b + (angle - 15) / 15 * (c - b)
        End If
        If angle >= 30 And angle < 45 Then
            interpol_angle2 = c + (angle - 30) / 15 * (d - c)
        End If
        If angle >= 45 And angle < 60 Then
            interpol_angle2 = d + (angle - 45) / 15 * (e - d)
        End If
        If angle >= 60 And angle <= 75 Then
            interpol_angle2 = e + (angle - 60) / 15 * (f - e)
        End If
    End Function

    Private Function interpol_correlation(ByVal ratio As Double) As Double
        If ratio <= 1 Then
            interpol_correlation = 0.85
        End If
        If ratio > 1 And ratio < 5 Then
            interpol_correlation = 0.85 + (ratio - 1) / 4 * 0.15
        End If
        If ratio >= 5 Then
            interpol_correlation = 1
        End If
    End Function


    Private Sub creation_fichier()

        Dim n, compteur_b, compteur_l, s_0 As Integer
        Dim psi_0, psi_1, psi_2 As Double
        lancement_fichier()
        If changement_donnees Then Exit Sub

        'Noeuds:
        Données_définition.Tableau_noeud.RowCount = 9
        For nd = 1 To 9
            Données_définition.Tableau_noeud.Item(0, nd - 1).Value = nd
            Données_définition.Tableau_noeud.Item(2, nd - 1).Value = 0
            Données_définition.Tableau_noeud.Item(4, nd - 1).Value = "Libre"
        Next
        Données_définition.Tableau_noeud.Item(1, 0).Value = 0
        Données_définition.Tableau_noeud.Item(3, 0).Value = 0
        If type_charpente >= 1 And type_charpente <= 4 Then
            Données_définition.Tableau_noeud.Item(4, 0).Value = "Encastrement"
        End If
        If type_charpente >= 5 And type_charpente <= 8 Then
            Données_définition.Tableau_noeud.Item(4, 0).Value = "BlocageDX_DY_DZ_RX_RZ"
        End If
        Dim angle_rad As Double = Math.Tan(c_angle * Math.PI / 180)
        With Données_définition.Tableau_noeud
            .Item(1, 1).Value = 0
            .Item(3, 1).Value = Math.Round(1000 * (c_hauteur - c_largeur / 2 * angle_rad))
            .Item(1, 2).Value = Math.Round(1000 * Math.Min(2 * c_hauteur, c_longueur) / 10)
            .Item(3, 2).Value = Math.Round(1000 * (c_hauteur - (c_largeur / 2 - Math.Min(2 * c_hauteur, c_longueur) / 10) * angle_rad))
            .Item(1, 3).Value = Math.Round(1000 * Math.Min(2 * c_hauteur, c_largeur) / 4)
            .Item(3, 3).Value = Math.Round(1000 * (c_hauteur - (c_largeur / 2 - Math.Min(2 * c_hauteur, c_largeur) / 4) * angle_rad))
            .Item(1, 4).Value = 1000 * c_largeur / 2
            .Item(3, 4).Value = 1000 * c_hauteur
            .Item(1, 5).Value = Math.Round(1000 * (c_largeur / 2 + Math.Min(2 * c_hauteur, c_longueur) / 10))
            .Item(3, 5).Value = Math.Round(1000 * (c_hauteur - Math.Min(2 * c_hauteur, c_longueur) / 10 * angle_rad))
            .Item(1, 6).Value = Math.Round(1000 * (c_largeur - Math.Min(2 * c_hauteur, c_largeur) / 4))
            .Item(3, 6).Value = Math.Round(1000 * (c_hauteur - (c_largeur / 2 - Math.Min(2 * c_hauteur, c_largeur) / 4) * angle_rad))
            .Item(1, 7).Value = 1000 * c_largeur
            .Item(3, 7).Value = Math.Round(1000 * (c_hauteur - c_largeur / 2 * angle_rad))
            .Item(1, 8).Value = 1000 * c_largeur
            .Item(3, 8).Value = 0

        End With
        If type_charpente >= 1 And type_charpente <= 4 Then
            Données_définition.Tableau_noeud.Item(4, 8).Value = "Encastrement"
        End If
        If type_charpente >= 5 And type_charpente <= 8 Then
            Données_définition.Tableau_noeud.Item(4, 8).Value = "BlocageDX_DY_DZ_RX_RZ"
        End If

        'Barres:
        Données_définition.Tableau_barre.RowCount = 8
        For nd = 1 To 8
            Données_définition.Tableau_barre(0, nd - 1).Value = nd 'Numéro
            Données_définition.Tableau_barre(1, nd - 1).Value = nd 'Noeud départ
            Données_définition.Tableau_barre(2, nd - 1).Value = nd + 1 'Noeud fin
            If nd = 1 Or nd = 8 Then
                Données_définition.Tableau_barre(3, nd - 1).Value = c_poteau
            Else
                Données_définition.Tableau_barre(3, nd - 1).Value = c_arbaletrier
            End If
            Données_définition.Tableau_barre(5, nd - 1).Value = c_materiau
        Next
        If type_charpente = 3 Or type_charpente = 4 Or type_charpente = 7 Or type_charpente = 8 Then
            Données_définition.Tableau_barre(4, 1).Value = "Art-Enc"
        End If
        If type_charpente = 2 Or type_charpente = 4 Or type_charpente = 6 Or type_charpente = 8 Then
            Données_définition.Tableau_barre(4, 4).Value = "Art-Enc"
        End If
        If type_charpente = 3 Or type_charpente = 4 Or type_charpente = 7 Or type_charpente = 8 Then
            Données_définition.Tableau_barre(4, 6).Value = "Enc-Art"
        End If

        'Charges:
        Données_définition.Tableau_charge.RowCount = 51
        For nd = 1 To 4
            Données_définition.Tableau_charge.Item(0, nd - 1).Value = nd
            Données_définition.Tableau_charge.Item(2, nd - 1).Value = "Linéique"
            Données_définition.Tableau_charge.Item(3, nd - 1).Value = "2/3/4/5/6/7"
        Next
        Données_définition.Tableau_charge.Item(1, 0).Value = "G"
        Données_définition.Tableau_charge.Item(6, 0).Value = -charges_G
        Données_définition.Tableau_charge.Item(1, 1).Value = "Neige normale Sk"
        Données_définition.Tableau_charge.Item(6, 1).Value = Math.Round(-charges_Sk, 2)
        Données_définition.Tableau_charge.Item(1, 2).Value = "Neige accidentelle Sad"
        Données_définition.Tableau_charge.Item(6, 2).Value = Math.Round(-charges_Sad, 2)
        For nd = 5 To 52
            Données_définition.Tableau_charge.Item(0, nd - 2).Value = nd - 1
            Données_définition.Tableau_charge.Item(2, nd - 2).Value = "Linéique local"
            If nd <= 12 Then
                Données_définition.Tableau_charge.Item(1, nd - 2).Value = "Vent normal 0° DEP - b" & (nd - 4)
                Données_définition.Tableau_charge.Item(3, nd - 2).Value = CStr(nd - 4)
            End If
            If nd > 12 And nd <= 20 Then
                Données_définition.Tableau_charge.Item(1, nd - 2).Value = "Vent normal 0° SUR - b" & (nd - 12)
                Données_définition.Tableau_charge.Item(3, nd - 2).Value = CStr(nd - 12)
            End If
            If nd > 20 And nd <= 28 Then
                Données_définition.Tableau_charge.Item(1, nd - 2).Value = "Vent normal 90° DEP - b" & (nd - 20)
                Données_définition.Tableau_charge.Item(3, nd - 2).Value = CStr(nd - 20)
            End If
            If nd > 28 And nd <= 36 Then
                Données_définition.Tableau_charge.Item(1, nd - 2).Value = "Vent normal 90° SUR - b" & (nd - 28)
                Données_définition.Tableau_charge.Item(3, nd - 2).Value = CStr(nd - 28)
            End If
            If nd > 36 And nd <= 44 Then
                Données_définition.Tableau_charge.Item(1, nd - 2).Value = "Vent accidentel 0° - b" & (nd - 36)
                Données_définition.Tableau_charge.Item(3, nd - 2).Value = CStr(nd - 36)
            End If
            If nd > 44 Then
                Données_définition.Tableau_charge.Item(1, nd - 2).Value = "Vent accidentel 90° - b" & (nd - 44)
                Données_définition.Tableau_charge.Item(3, nd - 2).Value = CStr(nd - 44)
            End If
        Next

        Données_définition.Tableau_charge.Item(6, 3).Value = Math.Round(-w1_vent1, 2)
        Données_définition.Tableau_charge.Item(6, 4).Value = Math.Round(-w2_vent1, 2)
        Données_définition.Tableau_charge.Item(6, 5).Value = Math.Round(-w3_vent1, 2)
        Données_définition.Tableau_charge.Item(6, 6).Value = Math.Round(-w4_vent1, 2)
        Données_définition.Tableau_charge.Item(6, 7).Value = Math.Round(-w5_vent1, 2)
        Données_définition.Tableau_charge.Item(6, 8).Value = Math.Round(-w6_vent1, 2)
        Données_définition.Tableau_charge.Item(6, 9).Value = Math.Round(-w7_vent1, 2)
        Données_définition.Tableau_charge.Item(6, 10).Value = Math.Round(-w8_vent1, 2)
        Données_définition.Tableau_charge.Item(6, 11).Value = Math.Round(-w1_vent2, 2)
        Données_définition.Tableau_charge.Item(6, 12).Value = Math.Round(-w2_vent2, 2)
        Données_définition.Tableau_charge.Item(6, 13).Value = Math.Round(-w3_vent2, 2)
        Données_définition.Tableau_charge.Item(6, 14).Value = Math.Round(-w4_vent2, 2)
        Données_définition.Tableau_charge.Item(6, 15).Value = Math.Round(-w5_vent2, 2)
        Données_définition.Tableau_charge.Item(6, 16).Value = Math.Round(-w6_vent2, 2)
        Données_définition.Tableau_charge.Item(6, 17).Value = Math.Round(-w7_vent2, 2)
        Données_définition.Tableau_charge.Item(6, 18).Value = Math.Round(-w8_vent2, 2)
        Données_définition.Tableau_charge.Item(6, 19).Value = Math.Round(-w1_vent3, 2)
        Données_définition.Tableau_charge.Item(6, 20).Value = Math.Round(-w2_vent3, 2)
        Données_définition.Tableau_charge.Item(6, 21).Value = Math.Round(-w3_vent3, 2)
        Données_définition.Tableau_charge.Item(6, 22).Value = Math.Round(-w4_vent3, 2)
        Données_définition.Tableau_charge.Item(6, 23).Value = Math.Round(-w5_vent3, 2)
        Données_définition.Tableau_charge.Item(6, 24).Value = Math.Round(-w6_vent3, 2)
        Données_définition.Tableau_charge.Item(6, 25).Value = Math.Round(-w7_vent3, 2)
        Données_définition.Tableau_charge.Item(6, 26).Value = Math.Round(-w8_vent3, 2)
        Données_définition.Tableau_charge.Item(6, 27).Value = Math.Round(-w1_vent4, 2)
        Données_définition.Tableau_charge.Item(6, 28).Value = Math.Round(-w2_vent4, 2)
        Données_définition.Tableau_charge.Item(6, 29).Value = Math.Round(-w3_vent4, 2)
        Données_définition.Tableau_charge.Item(6, 30).Value = Math.Round(-w4_vent4, 2)
        Données_définition.Tableau_charge.Item(6, 31).Value = Math.Round(-w5_vent4, 2)
        Données_définition.Tableau_charge.Item(6, 32).Value = Math.Round(-w6_vent4, 2)
        Données_définition.Tableau_charge.Item(6, 33).Value = Math.Round(-w7_vent4, 2)
        Données_définition.Tableau_charge.Item(6, 34).Value = Math.Round(-w8_vent4, 2)

        Données_définition.Tableau_charge.Item(6, 35).Value = Math.Round(-w1_vent5, 2)
        Données_définition.Tableau_charge.Item(6, 36).Value = Math.Round(-w2_vent5, 2)
        Données_définition.Tableau_charge.Item(6, 37).Value = Math.Round(-w3_vent5, 2)
        Données_définition.Tableau_charge.Item(6, 38).Value = Math.Round(-w4_vent5, 2)
        Données_définition.Tableau_charge.Item(6, 39).Value = Math.Round(-w5_vent5, 2)
        Données_définition.Tableau_charge.Item(6, 40).Value = Math.Round(-w6_vent5, 2)
        Données_définition.Tableau_charge.Item(6, 41).Value = Math.Round(-w7_vent5, 2)
        Données_définition.Tableau_charge.Item(6, 42).Value = Math.Round(-w8_vent5, 2)

        Données_définition.Tableau_charge.Item(6, 43).Value = Math.Round(-w1_vent6, 2)
        Données_définition.Tableau_charge.Item(6, 44).Value = Math.Round(-w2_vent6, 2)
        Données_définition.Tableau_charge.Item(6, 45).Value = Math.Round(-w3_vent6, 2)
        Données_définition.Tableau_charge.Item(6, 46).Value = Math.Round(-w4_vent6, 2)
        Données_définition.Tableau_charge.Item(6, 47).Value = Math.Round(-w5_vent6, 2)
        Données_définition.Tableau_charge.Item(6, 48).Value = Math.Round(-w6_vent6, 2)
        Données_définition.Tableau_charge.Item(6, 49).Value = Math.Round(-w7_vent6, 2)
        Données_définition.Tableau_charge.Item(6, 50).Value = Math.Round(-w8_vent6, 2)

        'Combinaisons:
        Données_définition.Tableau_combi.RowCount = 52
        For nd = 1 To 6
            Données_définition.Tableau_combi.Item(0, nd - 1).Value = 90 + nd
        Next
        Données_définition.Tableau_combi.Item(1, 0).Value = "Vent normal 0° DEP"
        Données_définition.Tableau_combi.Item(1, 1).Value = "Vent normal 0° SUR"
        Données_définition.Tableau_combi.Item(1, 2).Value = "Vent normal 90° DEP"
        Données_définition.Tableau_combi.Item(1, 3).Value = "Vent normal 90° SUR"
        Données_définition.Tableau_combi.Item(1, 4).Value = "Vent accidentel 0°"
        Données_définition.Tableau_combi.Item(1, 5).Value = "Vent accidentel 90°"

        For compteur_b = 1 To 6
            For compteur_l = 1 To 8
                If compteur_b = 1 And compteur_l < 8 Then Données_définition.rajout_colonnes()
                Données_définition.Tableau_combi.Item(2 * compteur_l, compteur_b - 1).Value = compteur_l + 3 + (compteur_b - 1) * 8
                Données_définition.Tableau_combi.Item(2 * compteur_l + 1, compteur_b - 1).Value = 1
            Next
        Next
        s_0 = 6
        If c_altitude <= 1000 Then
            psi_2 = 0.5
            psi_1 = 0.3
            psi_0 = 0.0
        End If
        If c_altitude > 1000 Then
            psi_2 = 0.7
            psi_1 = 0.5
            psi_0 = 0.2
        End If
        'ELS: Nombre=13
        Données_définition.Tableau_combi.Item(0, s_0).Value = 100 + s_0 - 5
        Données_définition.Tableau_combi.Item(1, s_0).Value = "ELS" & (s_0 - 5) & "_G+Sk"
        Données_définition.Tableau_combi.Item(2, s_0).Value = 1
        Données_définition.Tableau_combi.Item(3, s_0).Value = 1
        Données_définition.Tableau_combi.Item(4, s_0).Value = 2   'Sk
        Données_définition.Tableau_combi.Item(5, s_0).Value = 1
        For compteur_l = 1 To 4
            s_0 = s_0 + 1
            Données_définition.Tableau_combi.Item(0, s_0).Value = 100 + s_0 - 5
            Données_définition.Tableau_combi.Item(1, s_0).Value = "ELS" & (s_0 - 5) & "_G+Sk+0.6W"
            Données_définition.Tableau_combi.Item(2, s_0).Value = 1
            Données_définition.Tableau_combi.Item(3, s_0).Value = 1
            Données_définition.Tableau_combi.Item(4, s_0).Value = 2   'Sk
            Données_définition.Tableau_combi.Item(5, s_0).Value = 1
            Données_définition.Tableau_combi.Item(6, s_0).Value = 90 + compteur_l
            Données_définition.Tableau_combi.Item(7, s_0).Value = 0.6
        Next
        For compteur_l = 1 To 4
            s_0 = s_0 + 1
            Données_définition.Tableau_combi.Item(0, s_0).Value = 100 + s_0 - 5
            Données_définition.Tableau_combi.Item(1, s_0).Value = "ELS" & (s_0 - 5) & "_G+W"
            Données_définition.Tableau_combi.Item(2, s_0).Value = 1
            Données_définition.Tableau_combi.Item(3, s_0).Value = 1
            Données_définition.Tableau_combi.Item(4, s_0).Value = 90 + compteur_l
            Données_définition.Tableau_combi.Item(5, s_0).Value = 1
        Next
        For compteur_l = 1 To 4
            s_0 = s_0 + 1
            Données_définition.Tableau_combi.Item(0, s_0).Value = 100 + s_0 - 5
            Données_définition.Tableau_combi.Item(1, s_0).Value = "ELS" & (s_0 - 5) & "_G+W+" & psi_2 & "Sk"
            Données_définition.Tableau_combi.Item(2, s_0).Value = 1
            Données_définition.Tableau_combi.Item(3, s_0).Value = 1
            Données_définition.Tableau_combi.Item(4, s_0).Value = 90 + compteur_l
            Données_définition.Tableau_combi.Item(5, s_0).Value = 1
            Données_définition.Tableau_combi.Item(6, s_0).Value = 2   'Sk
            Données_définition.Tableau_combi.Item(7, s_0).Value = psi_2
        Next
        'ELU fondamentaux: Nombre=14
        n = s_0 - 5
        s_0 = s_0 + 1
        Données_définition.Tableau_combi.Item(0, s_0).Value = 200 + s_0 - 5 - n
        Données_définition.Tableau_combi.Item(1, s_0).Value = "ELU" & (s_0 - 5 - n) & "_1.35G"
        Données_définition.Tableau_combi.Item(2, s_0).Value = 1
        Données_définition.Tableau_combi.Item(3, s_0).Value = 1.35
        s_0 = s_0 + 1
        Données_définition.Tableau_combi.Item(0, s_0).Value = 200 + s_0 - 5 - n
        Données_définition.Tableau_combi.Item(1, s_0).Value = "ELU" & (s_0 - 5 - n) & "_1.35G+1.5Sk"
        Données_définition.Tableau_combi.Item(2, s_0).Value = 1
        Données_définition.Tableau_combi.Item(3, s_0).Value = 1.35
        Données_définition.Tableau_combi.Item(4, s_0).Value = 2  'Sk
        Données_définition.Tableau_combi.Item(5, s_0).Value = 1.5
        For compteur_l = 1 To 4
            s_0 = s_0 + 1
            Données_définition.Tableau_combi.Item(0, s_0).Value = 200 + s_0 - 5 - n
            Données_définition.Tableau_combi.Item(1, s_0).Value = "ELU" & (s_0 - 5 - n) & "_1.35G+1.5Sk+0.9W"
            Données_définition.Tableau_combi.Item(2, s_0).Value = 1
            Données_définition.Tableau_combi.Item(3, s_0).Value = 1.35
            Données_définition.Tableau_combi.Item(4, s_0).Value = 2  'Sk
            Données_définition.Tableau_combi.Item(5, s_0).Value = 1.5
            Données_définition.Tableau_combi.Item(6, s_0).Value = 90 + compteur_l
            Données_définition.Tableau_combi.Item(7, s_0).Value = 0.9
        Next
        For compteur_l = 1 To 4
            s_0 = s_0 + 1
            Données_définition.Tableau_combi.Item(0, s_0).Value = 200 + s_0 - 5 - n
            Données_définition.Tableau_combi.Item(1, s_0).Value = "ELU" & (s_0 - 5 - n) & "_1.35G+1.5W"
            Données_définition.Tableau_combi.Item(2, s_0).Value = 1
            Données_définition.Tableau_combi.Item(3, s_0).Value = 1.35
            Données_définition.Tableau_combi.Item(4, s_0).Value = 90 + compteur_l
            Données_définition.Tableau_combi.Item(5, s_0).Value = 1.5
        Next
        For compteur_l = 1 To 4
            s_0 = s_0 + 1
            Données_définition.Tableau_combi.Item(0, s_0).Value = 200 + s_0 - 5 - n
            Données_définition.Tableau_combi.Item(1, s_0).Value = "ELU" & (s_0 - 5 - n) & "_1.35G+1.5W+" & 1.5 * psi_2 & "Sk"
            Données_définition.Tableau_combi.Item(2, s_0).Value = 1
            Données_définition.Tableau_combi.Item(3, s_0).Value = 1.35
            Données_définition.Tableau_combi.Item(4, s_0).Value = 90 + compteur_l
            Données_définition.Tableau_combi.Item(5, s_0).Value = 1.5
            Données_définition.Tableau_combi.Item(6, s_0).Value = 2   'Sk
            Données_définition.Tableau_combi.Item(7, s_0).Value = 1.5 * psi_2
        Next
        'ELU accidentels: Nombre=11
        s_0 = s_0 + 1
        Données_définition.Tableau_combi.Item(0, s_0).Value = 200 + s_0 - 5 - n
        Données_définition.Tableau_combi.Item(1, s_0).Value = "ELU" & (s_0 - 5 - n) & "_G+Sad"
        Données_définition.Tableau_combi.Item(2, s_0).Value = 1
        Données_définition.Tableau_combi.Item(3, s_0).Value = 1
        Données_définition.Tableau_combi.Item(4, s_0).Value = 3  'Sad
        Données_définition.Tableau_combi.Item(5, s_0).Value = 1
        For compteur_l = 1 To 4
            s_0 = s_0 + 1
            Données_définition.Tableau_combi.Item(0, s_0).Value = 200 + s_0 - 5 - n
            Données_définition.Tableau_combi.Item(1, s_0).Value = "ELU" & (s_0 - 5 - n) & "_G+Sad+0.2W"
            Données_définition.Tableau_combi.Item(2, s_0).Value = 1
            Données_définition.Tableau_combi.Item(3, s_0).Value = 1
            Données_définition.Tableau_combi.Item(4, s_0).Value = 3  'Sad
            Données_définition.Tableau_combi.Item(5, s_0).Value = 1
            Données_définition.Tableau_combi.Item(6, s_0).Value = 90 + compteur_l
            Données_définition.Tableau_combi.Item(7, s_0).Value = 0.2
        Next
        s_0 = s_0 + 1
        Données_définition.Tableau_combi.Item(0, s_0).Value = 200 + s_0 - 5 - n
        Données_définition.Tableau_combi.Item(1, s_0).Value = "ELU" & (s_0 - 5 - n) & "_G+Wad1"
        Données_définition.Tableau_combi.Item(2, s_0).Value = 1
        Données_définition.Tableau_combi.Item(3, s_0).Value = 1
        Données_définition.Tableau_combi.Item(4, s_0).Value = 95  'Wad1
        Données_définition.Tableau_combi.Item(5, s_0).Value = 1
        s_0 = s_0 + 1
        Données_définition.Tableau_combi.Item(0, s_0).Value = 200 + s_0 - 5 - n
        Données_définition.Tableau_combi.Item(1, s_0).Value = "ELU" & (s_0 - 5 - n) & "_G+Wad1+" & psi_1 & "Sk"
        Données_définition.Tableau_combi.Item(2, s_0).Value = 1
        Données_définition.Tableau_combi.Item(3, s_0).Value = 1
        Données_définition.Tableau_combi.Item(4, s_0).Value = 95  'Wad1
        Données_définition.Tableau_combi.Item(5, s_0).Value = 1
        Données_définition.Tableau_combi.Item(6, s_0).Value = 2  'Sk
        Données_définition.Tableau_combi.Item(7, s_0).Value = psi_1
        s_0 = s_0 + 1
        Données_définition.Tableau_combi.Item(0, s_0).Value = 200 + s_0 - 5 - n
        Données_définition.Tableau_combi.Item(1, s_0).Value = "ELU" & (s_0 - 5 - n) & "_G+Wad1+" & psi_0 & "Sk"
        Données_définition.Tableau_combi.Item(2, s_0).Value = 1
        Données_définition.Tableau_combi.Item(3, s_0).Value = 1
        Données_définition.Tableau_combi.Item(4, s_0).Value = 95  'Wad1
        Données_définition.Tableau_combi.Item(5, s_0).Value = 1
        Données_définition.Tableau_combi.Item(6, s_0).Value = 2  'Sk
        Données_définition.Tableau_combi.Item(7, s_0).Value = psi_0
        s_0 = s_0 + 1
        Données_définition.Tableau_combi.Item(0, s_0).Value = 200 + s_0 - 5 - n
        Données_définition.Tableau_combi.Item(1, s_0).Value = "ELU" & (s_0 - 5 - n) & "_G+Wad2"
        Données_définition.Tableau_combi.Item(2, s_0).Value = 1
        Données_définition.Tableau_combi.Item(3, s_0).Value = 1
        Données_définition.Tableau_combi.Item(4, s_0).Value = 96  'Wad2
        Données_définition.Tableau_combi.Item(5, s_0).Value = 1
        s_0 = s_0 + 1
        Données_définition.Tableau_combi.Item(0, s_0).Value = 200 + s_0 - 5 - n
        Données_définition.Tableau_combi.Item(1, s_0).Value = "ELU" & (s_0 - 5 - n) & "_G+Wad2+" & psi_1 & "Sk"
        Données_définition.Tableau_combi.Item(2, s_0).Value = 1
        Données_définition.Tableau_combi.Item(3, s_0).Value = 1
        Données_définition.Tableau_combi.Item(4, s_0).Value = 96  'Wad2
        Données_définition.Tableau_combi.Item(5, s_0).Value = 1
        Données_définition.Tableau_combi.Item(6, s_0).Value = 2  'Sk
        Données_définition.Tableau_combi.Item(7, s_0).Value = psi_1
        s_0 = s_0 + 1
        Données_définition.Tableau_combi.Item(0, s_0).Value = 200 + s_0 - 5 - n
        Données_définition.Tableau_combi.Item(1, s_0).Value = "ELU" & (s_0 - 5 - n) & "_G+Wad2+" & psi_0 & "Sk"
        Données_définition.Tableau_combi.Item(2, s_0).Value = 1
        Données_définition.Tableau_combi.Item(3, s_0).Value = 1
        Données_définition.Tableau_combi.Item(4, s_0).Value = 96  'Wad2
        Données_définition.Tableau_combi.Item(5, s_0).Value = 1
        Données_définition.Tableau_combi.Item(6, s_0).Value = 2  'Sk
        Données_définition.Tableau_combi.Item(7, s_0).Value = psi_0
        For compteur_l = 1 To 4
            s_0 = s_0 + 1
            Données_définition.Tableau_combi.Item(0, s_0).Value = 200 + s_0 - 5 - n
            Données_définition.Tableau_combi.Item(1, s_0).Value = "ELU" & (s_0 - 5 - n) & "_G+1.5W"
            Données_définition.Tableau_combi.Item(2, s_0).Value = 1
            Données_définition.Tableau_combi.Item(3, s_0).Value = 1
            Données_définition.Tableau_combi.Item(4, s_0).Value = 90 + compteur_l
            Données_définition.Tableau_combi.Item(5, s_0).Value = 1.5
        Next
        For compteur_l = 1 To 4
            s_0 = s_0 + 1
            Données_définition.Tableau_combi.Item(0, s_0).Value = 200 + s_0 - 5 - n
            Données_définition.Tableau_combi.Item(1, s_0).Value = "ELU" & (s_0 - 5 - n) & "_0.9G+1.5W"
            Données_définition.Tableau_combi.Item(2, s_0).Value = 1
            Données_définition.Tableau_combi.Item(3, s_0).Value = 0.9
            Données_définition.Tableau_combi.Item(4, s_0).Value = 90 + compteur_l
            Données_définition.Tableau_combi.Item(5, s_0).Value = 1.5
        Next
    End Sub

    Private Sub lancement_fichier()
        Dim reponse As DialogResult
        Dim la_largeur As Integer

        If changement_donnees = False Then
            Données_définition.fermeture()

        Else
            reponse = MsgBox("Voulez-vous vraiment fermer sans sauvegarder ?", MsgBoxStyle.YesNo, "Confirmation de fermeture")
            If reponse = DialogResult.Yes Then
                Données_définition.fermeture()
                Graphique.Reset_Variable()
                Graphique.Close()
            Else
                GoTo fin
            End If
        End If

        encours_modif = True
        Graphique.Clear()
        Données_définition.MdiParent = Accueil
        Accueil.afficher_formulaire_graphique()
        Données_définition.Show()
        changement_donnees = False

        If Données_définition.WindowState = FormWindowState.Minimized Then Données_définition.WindowState = FormWindowState.Normal
        If Graphique.WindowState = FormWindowState.Minimized Then Graphique.WindowState = FormWindowState.Normal
        la_largeur = (Accueil.Width - 14) \ 2
        Données_définition.Left = 0
        Données_définition.Top = 0
        Données_définition.Width = la_largeur
        Données_définition.Height = Accueil.Height - Accueil.MenuStrip.Height - Accueil.ToolStrip.Height - 64
        Graphique.Top = 0
        Graphique.Left = la_largeur
        Graphique.Width = la_largeur
        Graphique.Height = Accueil.Height - Accueil.MenuStrip.Height - Accueil.ToolStrip.Height - 64
        Graphique.Camera_View(Graphique.eCameraView.Reset)
        encours_modif = False

        Données_définition.maj_liste_barres()
        'Réinitialisation des variables d'affichage:
        taille_chargement = 1500
        Accueil.ToolStripMenuItem67.Checked = True
        Accueil.ToolStripMenuItem62.Checked = False
        diametre_chargement = 50
        Accueil.ToolStripMenuItem36.Checked = True
        Accueil.ToolStripMenuItem32.Checked = False
        taille_blocage = 300
        Accueil.ToolStripMenuItem83.Checked = True
        Accueil.ToolStripMenuItem41.Checked = False

fin:    End Sub


End Module
