Imports System.IO
Imports System.Linq

' Outils (welds, bolts, timber and steel purlins) and Fichier → Export note.
Public Class Outils
    Shared Function A() As Accueil
        Return Garsavik.My.MyProject.Forms.Accueil
    End Function

    ' Types the values in the form's fields (name, text, ...), clicks Calculer and returns the messages.
    Shared Function Calculer(f As Form, ParamArray champs() As String) As List(Of String)
        UI(Sub()
               ' Arguments come in pairs: champs(i) names a control of f and champs(i + 1) is its
               ' text. An odd count fails on the last name.
               For i = 0 To champs.Length - 1 Step 2
                   f.Controls(champs(i)).Text = champs(i + 1)
               Next
           End Sub)
        Return MessagesDe(Sub() CType(f.Controls("calculer"), Button).PerformClick())
    End Function

    Shared Function Résultat(f As Form) As String
        ' Controls are read on the program's thread, like every other access to the form.
        Return UI(Function() f.Controls("resultats").Text)
    End Function

    Shared Sub Choisir(f As Form, liste As String, élément As String)
        UI(Sub() CType(f.Controls(liste), ListBox).SelectedItem = élément)
    End Sub

    ''' <summary>
    ''' Erreurs gathers the exceptions raised on the program's thread, so this fails on anything
    ''' thrown there since it was last cleared, not only on the close.
    ''' </summary>
    Shared Sub Fermer(f As Form)
        UI(Sub() CType(f.Controls("Bouton_fermer"), Button).PerformClick())
        Assert.Empty(Erreurs)
    End Sub

    <Fact>
    Sub Soudures_2_4_cordons_et_circulaire_par_les_formules_du_calcul()
        ' The menu click opens the window; the form is then fetched on the same thread.
        UI(Sub() A.SouduresToolStripMenuItem.PerformClick())
        Dim f As Form = UI(Function() Garsavik.My.MyProject.Forms.Assemblages_soudure)
        Choisir(f, "matériau", "S235")
        ' Choosing S235 fills the yield limit 235 and the allowable 120 without any typing.
        Assert.Equal({"235", "120"}, UI(Function() {f.Controls("val_limite").Text, f.Controls("val_contrainte_adm").Text}))
        ' sigma = 10000 / 2 / 5 / 100 / √2 = 7.07 = tau perp, beta 0.7: 0.7·√(4·50) = 9.90, / 120.
        Assert.Empty(Calculer(f, "val_a", "100", "val_b", "200", "val_apotheme", "5", "val_N", "10000"))
        ' Ratio 9.8995 / 120 = 0.0825 (0.08249…), shown with three decimals as 0.082.
        Assert.Equal("σ perp = 7.07 MPa" & vbLf & "τ perp = 7.07 MPa" & vbLf & "τ para = 0.00 MPa" & vbLf & "σ eq = 9.90 MPa" & vbLf & "Ratio soudure = 0.082", Résultat(f))
        ' Four welds: each b side takes b / 2(a + b) of N; torsion 1e6 N.mm / 5 / 300 / 100 = 6.67 on the b sides.
        Choisir(f, "disposition", "4 cordons")
        ' a, b and the throat keep 100, 200 and 5 from before. The b sides take 200 / 600 of 30000
        ' = 10000, so σ perp = 10000 / 5 / 200 / √2 = 7.07, whose square is 50.
        Calculer(f, "val_N", "30000", "val_Mx", "1000", "val_contrainte_adm", "100")
        ' 0.7·√(50 + 3·(50 + 6.67²)) = 0.7·√333.3 = 12.78. The expected text is computed with the
        ' same formula rather than typed in.
        Assert.Contains("τ para = 6.67 MPa" & vbLf & "σ eq = " & Format(0.7 * Math.Sqrt(50 + 3 * (50 + (1000000.0 / 1500 / 100) ^ 2)), "0.00"), Résultat(f))
        ' The ratio uses the allowable of 100 set just above, giving 0.128.
        Assert.EndsWith(Format(0.7 * Math.Sqrt(50 + 3 * (50 + (1000000.0 / 1500 / 100) ^ 2)) / 100, "0.000"), Résultat(f))
        ' Circular D 100: sigma = 10000 / (π·100·5) = 6.37, / √2 = 4.50; fy 355 gives beta 1: 2 × 4.50.
        Choisir(f, "disposition", "Circulaire")
        ' A circular weld has only a diameter, taken from val_a (still 100), so the b field is
        ' hidden.
        Assert.False(UI(Function() f.Controls("val_b").Visible))
        Calculer(f, "val_N", "10000", "val_Mx", "0", "val_limite", "355")
        Assert.StartsWith("σ perp = 4.50 MPa" & vbLf & "τ perp = 4.50 MPa" & vbLf & "τ para = 0.00 MPa" & vbLf & "σ eq = 9.00 MPa", Résultat(f))
        ' An empty throat is refused and leaves the last results.
        Assert.Equal({"Une erreur de saisie a été commise."}, Calculer(f, "val_apotheme", ""))
        Assert.StartsWith("σ perp = 4.50", Résultat(f))
        Fermer(f)
    End Sub

    <Fact>
    Sub Boulons_2_et_4_ratios_seulement_sous_le_code_actif()
        UI(Sub() A.BoulonsToolStripMenuItem.PerformClick())
        Dim f As Form = UI(Function() Garsavik.My.MyProject.Forms.Assemblages_boulons)
        ' Two M16 (157 mm²): N / 2 = 5000, Vz / 2 = 1000. Under "aucun" the stresses come without ratios.
        Calculer(f, "val_a", "100", "val_h", "200", "val_contrainte_adm_traction", "200", "val_contrainte_adm_cisaillement", "150", "val_N", "10000", "val_Vz", "2000")
        ' Each bolt has 157 mm²: 5000 / 157 = 31.85 and 1000 / 157 = 6.37. These lines are shared
        ' by both code states.
        Dim deux = "Traction par boulon = 5000.0 N" & vbLf & "Cisaillement par boulon = 1000.0 N" & vbLf & "σ traction = 31.85 MPa" & vbLf & "τ cisaillement = 6.37 MPa" & vbLf
        ' With no code active, the stresses are still given and every ratio is 0.000.
        Assert.Equal(deux & "Ratio traction = 0.000" & vbLf & "Ratio cisaillement = 0.000" & vbLf & "Ratio combiné = 0.000", Résultat(f))
        ' A file that carries CODETI turns the code on: 1.25·31.85 / 200, 1.54·6.37 / 150, √(5000² + 2.36·1000²) / 157 / 200.
        Fichiers.Ouvrir(Fichiers.Copie("example_codeti.flm"))
        Assert.Equal("CODETI", activation_code)
        ' Opening the file changes only activation_code. This click recomputes the same inputs
        ' under CODETI.
        Calculer(f)
        ' 1.25·31.85 / 200 = 0.199, and 1.54·6.37 / 150 = 0.065. √(25e6 + 2.36e6) = 5230.7, then /
        ' 157 / 200 = 0.167.
        Assert.Equal(deux & "Ratio traction = 0.199" & vbLf & "Ratio cisaillement = 0.065" & vbLf & "Ratio combiné = 0.167", Résultat(f))
        ' Four M20 (245 mm²), 100 × 100: N / 4 + Mz / 2 / a = 10000 + 5000.
        Choisir(f, "nombre", "4") : Choisir(f, "diametre_boulons", "M20")
        Assert.False(UI(Function() f.Controls("val_h").Visible))
        ' With 4 bolts the h field is hidden and b is used instead. Mz 1000 becomes 1e6 N.mm / 2 /
        ' 100 = 5000.
        Calculer(f, "val_b", "100", "val_N", "40000", "val_Vz", "0", "val_Mz", "1000")
        ' 15000 / 245 = 61.22. Then 1.25·61.22 / 200 = 0.383 and 15000 / 245 / 200 = 0.306.
        Assert.Equal("Traction par boulon = 15000.0 N" & vbLf & "Cisaillement par boulon = 0.0 N" & vbLf & "σ traction = 61.22 MPa" & vbLf & "τ cisaillement = 0.00 MPa" & vbLf & _
                     "Ratio traction = 0.383" & vbLf & "Ratio cisaillement = 0.000" & vbLf & "Ratio combiné = 0.306", Résultat(f))
        Assert.Equal({"Une erreur de saisie a été commise."}, Calculer(f, "val_a", "abc"))
        Fermer(f)
        ' activation_code is shared by every test. Opening the "aucun" file and closing it puts
        ' the code back for the tests that follow.
        Fichiers.Ouvrir(Fichiers.Copie("example_aucun.flm"))
        Fichiers.Fermer()
        Assert.Equal("aucun", activation_code)
    End Sub

    <Fact>
    Sub Pannes_bois_EC5_flexion_deviee_cisaillement_et_fleche()
        UI(Sub() A.BoisEC5ToolStripMenuItem.PerformClick())
        Dim f As Form = UI(Function() Garsavik.My.MyProject.Forms.Pannes_bois)
        ' Flat roof, C24 75 × 200, L 4 m, spacing 1.5: ELU 1.35·0.75 + 1.5·1.5 = 3.2625 N/mm, M = 6.525e6, W = 5e5,
        ' fm,d = 0.9·24 / 1.3; tau = 1.5·3.2625·2000 / (0.67·75·200); w = 5·(1.6·0.75 + 1.5)·4000⁴ / (384·11000·5e7).
        Calculer(f, "portee", "4", "entraxe", "1.5", "pente", "0", "val_b", "75", "val_h", "200", "val_G", "0.5", "val_S", "1")
        ' Loads per metre are 0.5·1.5 = 0.75 and 1·1.5 = 1.5. 13.05 / 16.62 = 0.785, and 6525 N of
        ' shear gives 0.97 / 2.77 = 0.352. 16.4 / 20 = 0.818.
        Assert.Equal("Flexion déviée : σm,y,d = 13.05 MPa, σm,z,d = 0.00 MPa, fm,d = 16.62 MPa" & vbLf & "    ratio = 0.785" & vbLf & _
                     "Cisaillement : τd = 0.97 MPa, fv,d = 2.77 MPa" & vbLf & "    ratio = 0.352" & vbLf & _
                     "Flèche finale : w = 16.4 mm, L/200 = 20.0 mm" & vbLf & "    ratio = 0.818" & vbLf, Résultat(f))
        ' Tilted 30°, G alone: 1.35·0.75 split into cos 30 (strong) and sin 30 (weak): σy 3.51, σz 0.50625·2e6 / 187500 = 5.40;
        ' 0.7·3.51 + 5.40 over 16.62.
        Choisir(f, "pose", "Déversée")
        Calculer(f, "pente", "30", "val_S", "0")
        ' τd 0.30 = 1.5·1.0125·2000 / (0.67·75·200), which is the whole G load and not its cos 30
        ' part.
        Assert.StartsWith("Flexion déviée : σm,y,d = 3.51 MPa, σm,z,d = 5.40 MPa, fm,d = 16.62 MPa" & vbLf & "    ratio = 0.473" & vbLf & "Cisaillement : τd = 0.30 MPa", Résultat(f))
        ' A slope given as text is refused with one message.
        Assert.Equal({"Une erreur de saisie a été commise."}, Calculer(f, "pente", "trente"))
        Fermer(f)
    End Sub

    <Fact>
    Sub Pannes_acier_EC3_profil_et_materiau_du_catalogue()
        UI(Sub() A.AcierEC3ToolStripMenuItem.PerformClick())
        Dim f As Form = UI(Function() Garsavik.My.MyProject.Forms.Pannes_acier)
        Choisir(f, "profilé", "IPE 200") : Choisir(f, "matériau", "S235")
        ' ELU 1.35·0.6 + 1.5·1.0 = 2.31 N/mm over 5 m: M / 194300 = 37.15; V / 933.33 = 6.19; w = 5·1.6·5000⁴ / (384·210000·1943e4).
        Calculer(f, "portee", "5", "entraxe", "2", "pente", "0", "val_G", "0.3", "val_S", "0.5")
        ' 37.15 / 235 = 0.158 and 6.19 / 135.68 = 0.046. 3.2 / 25 = 0.128, where 25 is 5000 / 200.
        Assert.Equal("Flexion déviée : σ = My/Wel,y + Mz/Wel,z = 37.15 MPa, fy = 235.0 MPa" & vbLf & "    ratio = 0.158" & vbLf & _
                     "Cisaillement : τ = 6.19 MPa, fy/√3 = 135.68 MPa" & vbLf & "    ratio = 0.046" & vbLf & _
                     "Flèche : w = 3.2 mm, L/200 = 25.0 mm" & vbLf & "    ratio = 0.128" & vbLf, Résultat(f))
        Assert.Equal({"Une erreur de saisie a été commise."}, Calculer(f, "val_G", ""))
        Fermer(f)
    End Sub

    <Fact>
    Sub Export_note_ecrit_modele_resultats_ratios_du_code_et_frequences()
        Dim dossier = Path.Combine(Path.GetTempPath, "garsavik_outils")
        Directory.CreateDirectory(dossier)
        ' Before any calculation result exists, export gives a single refusal message and opens
        ' nothing.
        Assert.Equal({"Aucun fichier de calcul n'est ouvert ou le calcul n'a pas été lancé."}, MessagesDe(Sub() A.Export_note.PerformClick()))
        ' A 1 m HEA 200 cantilever along X, fixed at node 1; case 1: FZ -1000 N at node 2, case 2: FX 500 N, 101 = 1.35·1 + 1.5·2.
        ' Under CODETI (f1, ELU) the file carries the code's extra lines; opening the "aucun" one last puts the code back.
        Dim Note = Function(codeti As Boolean) As String()
                       Dim flm = Path.Combine(dossier, "console.flm"), note_txt = Path.Combine(dossier, "note.txt")
                       Dim c = If(codeti, vbCrLf, "")
                       ' Each node takes 16 lines. Under CODETI it takes five more: three empty
                       ' lines, then 0 and False.
                       Dim noeud = Function(n As String, x As String, appui As String) String.Join(vbCrLf, {n, x, "0", "0", appui, "", "False", "0", "", "", "0", "0", "0", "0", "0", "0"}) & If(codeti, vbCrLf & vbCrLf & vbCrLf & vbCrLf & "0" & vbCrLf & "False", "")
                       ' Eight zero lines, used twice per bar in the BARRES block.
                       Dim zéros = String.Join(vbCrLf, Enumerable.Repeat("0", 8))
                       ' Under CODETI the CODE block has three lines, not one. The bar gets 2 and
                       ' 1000 after its 0, and each load and the combination get an extra "normal"
                       ' line.
                       File.WriteAllText(flm, String.Join(vbCrLf, {"VERSION", "8.2.0", "CODE", If(codeti, "CODETI" & vbCrLf & "f1" & vbCrLf & "ELU", "aucun"), "NOEUDS", "2", noeud("1", "0", "Encastrement"), noeud("2", "1000", "Libre"),
                           "BARRES", "1", "1", "1", "2", "HEA 200", "Enc-Enc", "S235", "0" & If(codeti, vbCrLf & "2" & vbCrLf & "1000", ""), "", "0", "", "", zéros, "", "", "0", "", "", zéros, "",
                           "CHARGEMENTS", "2", "1", "P", "Nodal", "2", "0", "0", "-1000", "0", "0", "0" & If(codeti, vbCrLf & "normal", ""), "2", "H", "Nodal", "2", "500", "0", "0", "0", "0", "0" & If(codeti, vbCrLf & "normal", ""),
                           "COMBINAISONS", "1", If(codeti, "7", "6"), "101", "ELU", "1", "1.35", "2", "1.5" & If(codeti, vbCrLf & "normal", ""), ""}))
                       ' File.Delete does nothing when the file is missing. Deleting it makes sure
                       ' the lines read at the end come from this export.
                       File.Delete(note_txt)
                       ' The file dialog answer must be queued before the click, because the click
                       ' returns only after the modal dialog closes. Yes answers the confirmation
                       ' box.
                       Fichier_choisi(flm)
                       MessagesDe(Sub() A.Ouvrir.PerformClick(), DialogResult.Yes)
                       Dim d = UI(Function() Garsavik.My.MyProject.Forms.Données_définition)
                       ' The box is set differently in the two runs and is unchecked again before
                       ' the window closes.
                       UI(Sub() d.CheckBox1.Checked = Not codeti)
                       MessagesDe(Sub() d.Lancement_calculs.PerformClick())
                       UI(Sub() A.Export_note.PerformClick())
                       Dim s As Form = UI(Function() Garsavik.My.MyProject.Forms.Sortie)
                       ' Queued before Enregistrer for the same reason as the Ouvrir dialog. The
                       ' save must report exactly one message.
                       Fichier_choisi(note_txt)
                       Assert.Equal({"Note de calcul enregistrée."}, MessagesDe(Sub() CType(s.Controls("enregistrer"), Button).PerformClick()))
                       Fermer(s)
                       UI(Sub() d.CheckBox1.Checked = False)
                       ' Yes answers the question asked on closing. The note is read only after
                       ' this.
                       MessagesDe(Sub() d.Fermer.PerformClick(), DialogResult.Yes)
                       Return File.ReadAllLines(note_txt)
                   End Function
        ' Splits on runs of spaces, so column alignment does not matter.
        Dim mots = Function(l As String) l.Split({" "c}, StringSplitOptions.RemoveEmptyEntries)
        Dim code = Note(True)
        Assert.Equal("Code : CODETI f1 ELU", code(2))
        ' Each stress row ends with its ratio, and the largest is the note's maximum.
        Dim ratios = Enumerable.Range(2, code.Length - 2).Where(Function(i) code(i - 1).StartsWith("Contraintes") Or code(i - 2).StartsWith("Contraintes")).Select(Function(i) CDbl(mots(code(i))(9))).ToList
        Assert.Equal(6, ratios.Count)
        Dim r = Array.FindIndex(code, Function(l) l.StartsWith("RATIOS MAXIMAUX"))
        ' The first word after RATIOS MAXIMAUX is the largest row ratio, with three decimals.
        Assert.Equal(Format(ratios.Max, "0.000"), mots(code(r + 1))(0))
        Assert.True(ratios.Max > 0)
        ' The run without a code comes last, so activation_code ends as "aucun".
        Dim lignes = Note(False)
        Assert.Equal("aucun", activation_code)
        Assert.StartsWith("NOTE DE CALCUL Garsavik 8.2.0", lignes(0))
        Assert.Equal("Code : aucun", lignes(2))
        ' The bar row in the note: number, two nodes, profile, ends, material, then 0.
        Assert.Contains(lignes, Function(l) l.Split({" "c}, StringSplitOptions.RemoveEmptyEntries).SequenceEqual({"1", "1", "2", "HEA", "200", "Enc-Enc", "S235", "0"}))
        ' Under each case's or combination's own number, the fixed node's reaction balances the load, and its moment
        ' is the load times 1 m; along the bar the axial stress keeps its sign, as in the Contraintes window.
        For k = 0 To 2
            ' k walks case 1, case 2 and combination 101, in that order.
            Dim début = Array.IndexOf(lignes, "RESULTATS DU CAS " & {1, 2, 101}(k))
            Dim i = Array.FindIndex(lignes, début, Function(l) l.StartsWith("Réactions"))
            Dim v = lignes(i + 1).Split({" "c}, StringSplitOptions.RemoveEmptyEntries).Select(Function(x) CDbl(x)).ToArray
            ' Values are the node, then the reactions. FX is 0, -500 and 1.5·-500 = -750, and FZ
            ' is 1000, 0 and 1.35·1000 = 1350. The moment is compared by absolute value: load × 1
            ' m.
            Assert.Equal({1, {0, -500, -750}(k), 0, {1000, 0, 1350}(k), 0, {1000, 0, 1350}(k), 0}, {v(0), v(1), v(2), v(3), v(4), Math.Abs(v(5)), v(6)})
            Assert.StartsWith("Contraintes", lignes(i + 2))
            ' The two rows after the header are the bar's two ends, and their third word, the
            ' axial stress, is the same.
            Assert.Equal(mots(lignes(i + 3))(2), mots(lignes(i + 4))(2))
        Next
        Dim m = Array.FindIndex(lignes, Function(l) l.StartsWith("ANALYSE MODALE"))
        ' The line after ANALYSE MODALE holds a first frequency, which must be positive.
        Assert.True(m > 0 AndAlso CDbl(lignes(m + 1).Split({" "c}, StringSplitOptions.RemoveEmptyEntries)(1)) > 0)
        Assert.Empty(Erreurs)
    End Sub
End Class
