''' <summary>
''' Fichier → Export note: writes the model and its results, case by case, to a text file the user
''' names, on file number 3 with FileOpen/PrintLine as Enregistrement_calculs does (each PrintLine
''' argument starts a 14-character print zone). Forces in N, moments in N.m, stresses in MPa.
''' </summary>
Public Class Sortie

    Private Sub Sortie_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.CenterToScreen()
    End Sub

    Private Sub enregistrer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles enregistrer.Click
        ' The dialog opens in repertoire_fichier with the name Note de calcul and adds .txt when
        ' the user types no extension.
        SaveFileDialog1.DefaultExt = ".txt"
        SaveFileDialog1.AddExtension = True
        SaveFileDialog1.FileName = "Note de calcul"
        SaveFileDialog1.InitialDirectory = repertoire_fichier
        SaveFileDialog1.Filter = "Note de calcul (*.txt)|*.txt"
        ' Cancelling the dialog writes nothing.
        If SaveFileDialog1.ShowDialog() <> Windows.Forms.DialogResult.OK Then Exit Sub
        Try
            ' OpenMode.Output creates or overwrites the chosen file; note_calcul writes everything
            ' through file number 3 before it is closed.
            FileOpen(3, SaveFileDialog1.FileName, OpenMode.Output)
            note_calcul(3)
            FileClose(3)
            MsgBox("Note de calcul enregistrée.")
        Catch ex As Exception
            ' The file is closed on failure too, so file number 3 is freed; whatever was written
            ' before the error stays in the file.
            FileClose(3)
            MsgBox("L'enregistrement de la note ne s'est pas passé correctement.")
        End Try
    End Sub

    Private Sub note_calcul(ByVal f As Integer)
        Dim i, j, cas, s As Integer
        ' With activation_code "aucun" no design code is active: the ratio columns are printed as
        ' empty strings and the maximum ratios are left out.
        Dim code As Boolean = activation_code <> "aucun"
        PrintLine(f, "NOTE DE CALCUL Garsavik " & version)
        PrintLine(f, "Fichier : " & chemin_fichier)
        ' CODETI adds its stress and SLS settings, RCC-M its SLS setting, and any other code
        ' nothing; the nested IIf evaluates every branch.
        PrintLine(f, "Code : " & activation_code & IIf(activation_code = "CODETI", " " & contrainte_codeti & " " & ELS_CODETI, IIf(activation_code = "RCC-M", " " & ELS_RCCM, "")))
        PrintLine(f)
        ' Each section heading is followed by its count in the next print zone.
        PrintLine(f, "NOEUDS", nombre_noeuds)
        PrintLine(f, "Noeud", "X (mm)", "Y (mm)", "Z (mm)", "Appui")
        For i = 1 To nombre_noeuds
            PrintLine(f, données_noeuds(i).Numero, données_noeuds(i).CoordX, données_noeuds(i).CoordY, données_noeuds(i).CoordZ, données_noeuds(i).Appui)
        Next
        PrintLine(f)
        PrintLine(f, "BARRES", nombre_barres)
        PrintLine(f, "Barre", "Noeud 1", "Noeud 2", "Profilé", "Liaisons", "Matériau", "α (°)")
        For i = 1 To nombre_barres
            PrintLine(f, données_barres(i).Numero, données_barres(i).Noeud1, données_barres(i).Noeud2, données_barres(i).Profilé, données_barres(i).Liaisons, données_barres(i).Matériau, données_barres(i).Angle)
        Next
        PrintLine(f)
        PrintLine(f, "CHARGEMENTS", nombre_charges)
        PrintLine(f, "Cas", "Nom", "Type", "Localisation", "FX", "FY", "FZ", "MX", "MY", "MZ")
        For i = 1 To nombre_charges
            With données_charges(i)
                PrintLine(f, .Numero, .Nom, .Type, .Localisation, .FX, .FY, .FZ, .MX, .MY, .MZ)
            End With
        Next
        PrintLine(f)
        PrintLine(f, "COMBINAISONS", nombre_combis)
        ' Each combination row holds all nombre_colonnes_dans_combis columns as stored; column 1
        ' is the number used to head its results below.
        For i = 1 To nombre_combis
            Dim ligne As New List(Of Object)
            For j = 1 To nombre_colonnes_dans_combis
                ligne.Add(données_combis(i, j))
            Next
            PrintLine(f, ligne.ToArray)
        Next

        ' Each load case, then each combination, under its own number, as the results windows show
        ' it: node 2 efforts and stresses with their sign turned, moments in N.m.
        For cas = 1 To nombre_charges + nombre_combis
            PrintLine(f)
            If cas <= nombre_charges Then
                PrintLine(f, "RESULTATS DU CAS " & données_charges(cas).Numero)
            Else
                PrintLine(f, "RESULTATS DU CAS " & données_combis(cas - nombre_charges, 1))
            End If
            PrintLine(f, "Déplacements", "DX", "DY", "DZ", "RX", "RY", "RZ")
            For i = 1 To nombre_noeuds
                With resultats_deplacements(i, cas)
                    PrintLine(f, .Noeud, Format(.DX, "0.000"), Format(.DY, "0.000"), Format(.DZ, "0.000"), Format(.RX, "0.00000"), Format(.RY, "0.00000"), Format(.RZ, "0.00000"))
                End With
            Next
            ' When no code is active the two ratio headers are empty strings that still take print
            ' zones.
            PrintLine(f, "Efforts", "Noeud", "Fu (N)", "Fv (N)", "Fw (N)", "Mu (N.m)", "Mv (N.m)", "Mw (N.m)", IIf(code, "Ratio soud.", ""), IIf(code, "Ratio boul.", ""))
            For i = 1 To nombre_barres
                For j = 1 To 2
                    ' s is +1 at node 1 and -1 at node 2 of each bar.
                    s = IIf(j = 1, 1, -1)
                    With resultats_efforts(i, j, cas)
                        ' Moments are divided by 1000 to print N.m: Mu = 2 500 000 prints 2500.0.
                        ' The ratios are printed without s.
                        PrintLine(f, données_barres(i).Numero, IIf(j = 1, données_barres(i).Noeud1, données_barres(i).Noeud2), Format(s * .Fu, "0.0"), Format(s * .Fv, "0.0"), Format(s * .Fw, "0.0"), Format(s * .Mu / 1000, "0.0"), Format(s * .Mv / 1000, "0.0"), Format(s * .Mw / 1000, "0.0"), _
                            IIf(code, Format(.ratio_soudure, "0.000"), ""), IIf(code, Format(.ratio_boulon_combine, "0.000"), ""))
                    End With
                Next
            Next
            PrintLine(f, "Réactions", "FX (N)", "FY (N)", "FZ (N)", "MX (N.m)", "MY (N.m)", "MZ (N.m)")
            ' Reactions exist only for the nombre_noeuds_bloques blocked nodes, each row carrying
            ' its own node number.
            For i = 1 To nombre_noeuds_bloques
                With resultats_reactions(i, cas)
                    PrintLine(f, .Noeud, Format(.FX, "0.0"), Format(.FY, "0.0"), Format(.FZ, "0.0"), Format(.MX / 1000, "0.0"), Format(.MY / 1000, "0.0"), Format(.MZ / 1000, "0.0"))
                End With
            Next
            PrintLine(f, "Contraintes", "Noeud", "Axial", "Flexion Y", "Flexion Z", "Torsion", "Cisaill. Y", "Cisaill. Z", "Von Mises", IIf(code, "Ratio", ""))
            For i = 1 To nombre_barres
                For j = 1 To 2
                    s = IIf(j = 1, 1, -1)
                    With resultats_contraintes(i, j, cas)
                        ' Every component takes the sign s except Von_Mises and the ratio, which
                        ' are printed as stored.
                        PrintLine(f, données_barres(i).Numero, IIf(j = 1, données_barres(i).Noeud1, données_barres(i).Noeud2), Format(s * .Axial, "0.00"), Format(s * .FlexionY, "0.00"), Format(s * .FlexionZ, "0.00"), Format(s * .Torsion, "0.00"), Format(s * .CisaillementY, "0.00"), Format(s * .CisaillementZ, "0.00"), Format(.Von_Mises, "0.00"), IIf(code, Format(.ratio_max, "0.000"), ""))
                    End With
                Next
            Next
        Next

        ' The summary of maximum ratios appears only when a code is active.
        If code Then
            PrintLine(f)
            PrintLine(f, "RATIOS MAXIMAUX", "Contraintes", "Platines", "Chevilles", "Assemblages")
            PrintLine(f, "", Format(ratio_max_contraintes, "0.000"), Format(ratio_max_platines, "0.000"), Format(ratio_max_chevilles, "0.000"), Format(ratio_max_assemblages, "0.000"))
        End If
        ' Frequencies as qualif reads them: f = Sqrt(1000 / lambda) / 2 pi.
        If analyse_modale Then
            PrintLine(f)
            PrintLine(f, "ANALYSE MODALE", "Mode", "Fréquence (Hz)")
            ' At most modale_nombre modes are printed, and no more than the first dimension of
            ' matrice_diagonalisee holds: 10 modes asked with a bound of 6 print modes 1 to 6.
            For i = 1 To Math.Min(modale_nombre, UBound(matrice_diagonalisee, 1))
                ' Example: lambda = 0.25 gives Sqrt(4000) = 63.25, and dividing by 2π gives 10.07
                ' Hz.
                PrintLine(f, "", i, Format(Math.Sqrt(1000 / matrice_diagonalisee(i, i)) / 2 / Math.PI, "0.000"))
            Next
        End If
    End Sub

    Private Sub Bouton_fermer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Bouton_fermer.Click
        Me.Close()
    End Sub

End Class
