Imports System.IO
Imports Garsavik.My.MyProject

' Calculation, results windows, Export EXCEL, modal analysis and the Options forms, on
' models written as .flm and opened through Accueil's Ouvrir. Expected values by hand: IPE 200 in
' S235, E = 210000 N/mm², IY = 1943e4 mm⁴, IZ = 142.4e4 mm⁴, A = 2848 mm², AZ = 1120 mm².
Public Class Calcul
    ''' <summary>
    ''' E·IY in N·mm² for the IPE 200: 210000 × 19430000 ≈ 4.0803e12, the denominator of every hand
    ''' formula below.
    ''' </summary>
    Const EIy = 210000.0 * 19430000.0

    ' Nodes "num;x;y;z;appui", bars "num;n1;n2;profil;liaisons;matériau", loads "num;nom;type;loc;valeurs",
    ' combinations "num;nom;cas;coef;..." (all with the same number of columns), as Enregistrement_calculs writes them.
    Shared Function Flm(noeuds As String(), barres As String(), charges As String(), combis As String()) As String
        ' Each list element becomes one line of the file once joined with CRLF, so counts such as
        ' noeuds.Length are written as lines of their own after their section name.
        Dim l As New List(Of String) From {"VERSION", "8.2.0", "CODE", "aucun", "NOEUDS", noeuds.Length}
        ' Each node gives its five own fields, then eleven fixed filler lines, so every node
        ' record has the same length of 16 lines.
        For Each n In noeuds : l.AddRange(n.Split(";"c)) : l.AddRange({"", "False", "0", "", "", "0", "0", "0", "0", "0", "0"}) : Next
        Dim soudure = {"", "0", "", "", "0", "0", "0", "0", "0", "0", "0", "0", ""}
        l.Add("BARRES") : l.Add(barres.Length)
        ' Each bar gives its six fields, a "0", then the 13-line soudure block twice: 33 lines per
        ' bar.
        For Each b In barres : l.AddRange(b.Split(";"c)) : l.Add("0") : l.AddRange(soudure) : l.AddRange(soudure) : Next
        l.Add("CHARGEMENTS") : l.Add(charges.Length)
        ' Loads are written as given, with no padding: a nodal load here has 10 fields and a
        ' linear load 7.
        For Each c In charges : l.AddRange(c.Split(";"c)) : Next
        ' The column count is taken from the first combination only, which is why all combinations
        ' must have the same length; "101;ELU;1;1.35;2;1.5" gives 6, and no combination gives 0.
        l.AddRange({"COMBINAISONS", combis.Length, If(combis.Length = 0, 0, combis(0).Split(";"c).Length)})
        For Each c In combis : l.AddRange(c.Split(";"c)) : Next
        ' The trailing CRLF ends the last field with a line break like every other one.
        Return String.Join(vbCrLf, l) & vbCrLf
    End Function

    ' 1 m cantilever along X, fixed at node 1: case 1 FZ = -1000 N at node 2, case 2 line load
    ' PZ = -1 N/mm, combination 101 = 1.35·1 + 1.5·2.
    Shared ReadOnly Porte_a_faux As String = Flm({"1;0;0;0;Encastrement", "2;1000;0;0;Libre"}, {"1;1;2;IPE 200;Enc-Enc;S235"},
        {"1;P;Nodal;2;0;0;-1000;0;0;0", "2;q;Linéique;1;0;0;-1"}, {"101;ELU;1;1.35;2;1.5"})

    ''' <summary>
    ''' The same temporary file is overwritten on each call. It is written before Fichier_choisi and
    ''' the click on Ouvrir, and Yes is handed to MessagesDe as the answer.
    ''' </summary>
    Shared Function Ouvrir(contenu As String) As List(Of String)
        Dim f = Path.Combine(Path.GetTempPath(), "garsavik_calcul.flm")
        File.WriteAllText(f, contenu)
        Fichier_choisi(f)
        Return MessagesDe(Sub() Forms.Accueil.Ouvrir.PerformClick(), DialogResult.Yes)
    End Function

    ''' <summary>
    ''' The check box is set on every call, so a modal run does not carry over into the next default
    ''' static one.
    ''' </summary>
    Shared Function Calculer(Optional modale As Boolean = False) As List(Of String)
        UI(Sub() Forms.Données_définition.CheckBox1.Checked = modale)
        Return MessagesDe(Sub() Forms.Données_définition.Lancement_calculs.PerformClick())
    End Function

    ''' <summary>
    ''' Every test calls this from its Finally block, so any error collected in Erreurs during the
    ''' test makes it fail even if its asserts passed.
    ''' </summary>
    Shared Sub Fermer()
        MessagesDe(Sub() Forms.Données_définition.Fermer.PerformClick(), DialogResult.Yes)
        Assert.Empty(Erreurs)
    End Sub

    ''' <summary>
    ''' Relative tolerance plus 1e-8 absolute, so an expected 0 still passes. Example: attendu -1000
    ''' allows a gap of 0.1 + 1e-8.
    ''' </summary>
    Shared Sub Proche(attendu As Double, valeur As Double, Optional tolerance As Double = 0.0001)
        Assert.True(Math.Abs(valeur - attendu) <= tolerance * Math.Abs(attendu) + 0.00000001, $"attendu {attendu}, obtenu {valeur}")
    End Sub

    <Fact>
    Sub Lancement_calculs_donne_les_valeurs_de_la_main_puis_controle_les_donnees()
        Try
            Ouvrir(Porte_a_faux)
            Dim m = Calculer()
            Assert.Single(m) : Assert.StartsWith("Le calcul a été effectué en", m(0))
            UI(Sub()
                   Assert.True(calcul_effectue)
                   ' 1e12 / (3 × 4.0803e12) ≈ 0.08169 mm downward, the value the Excel export
                   ' later shows as -0.08169.
                   Proche(-1000.0 * 1000 ^ 3 / (3 * EIy), resultats_deplacements(2, 1).DZ)     ' PL³/3EI
                   ' 1e9 / (2 × 4.0803e12) ≈ 1.2254e-4 rad, shown as 0.00012 in the export.
                   Proche(1000.0 * 1000 ^ 2 / (2 * EIy), resultats_deplacements(2, 1).RY)      ' PL²/2EI
                   ' q = 1 N/mm and L = 1000 mm give 1e12 / (8 × 4.0803e12) ≈ 0.0306 mm.
                   Proche(-1000 ^ 4 / (8 * EIy), resultats_deplacements(2, 2).DZ)              ' qL⁴/8EI
                   ' The third case position is combination 101, checked as the linear sum of the
                   ' two cases with their coefficients.
                   Proche(1.35 * resultats_deplacements(2, 1).DZ + 1.5 * resultats_deplacements(2, 2).DZ, resultats_deplacements(2, 3).DZ)
                   Assert.Equal(0, resultats_deplacements(1, 1).DZ)
                   ' At the fixed end the shear is P = 1000 N and the moment is -P·L = -1e6 N·mm.
                   Proche(1000, resultats_efforts(1, 1, 1).Fw) : Proche(-1000000.0, resultats_efforts(1, 1, 1).Mv)
                   ' The free-end moment is divided by 1e6, so the absolute 1e-8 allowance of
                   ' Proche becomes 0.01 N·mm.
                   Proche(-1000, resultats_efforts(1, 2, 1).Fw) : Proche(0, resultats_efforts(1, 2, 1).Mv / 1000000.0)
                   ' Case 2 reaction: qL = 1000 N and moment qL²/2 = 5e5 N·mm.
                   Proche(1000, resultats_reactions(1, 2).FZ) : Proche(-500000.0, resultats_reactions(1, 2).MY)
                   ' Combination: 1.35 × 1000 + 1.5 × 1000 = 2850 N.
                   Proche(2850, resultats_reactions(1, 3).FZ)
                   ' WFY = IY/(h/2) = 19430000/100 = 194300 mm³, so σ ≈ -5.147 MPa, exported as
                   ' -5.15.
                   Proche(-1000000.0 / 194300, resultats_contraintes(1, 1, 1).FlexionY)       ' M/WFY
                   ' 1000 / 933.33 ≈ 1.071 MPa, exported as 1.07.
                   Proche(1000 / 933.33, resultats_contraintes(1, 1, 1).CisaillementZ)        ' V/WZ
                   Assert.False(Forms.Accueil.ProgressBar_Calcul.Visible)
                   Assert.Equal("Calcul terminé.", Forms.Accueil.Label_info_calcul.Text)
               End Sub)
            ' Data errors that controle_données checks, each with its own message and no calculation.
            For Each cas In {({"1;P;Nodal;3;0;0;-1000;0;0;0"}, {"101;ELU;1;1"}, "Le cas de charge 1 est appliqué sur un noeud ou une barre non existant."),
                             ({"1;P;Nodal;2;0;0;-1000;0;0;0"}, {"101;ELU;7;1"}, "La combinaison 101 est définie avec un cas de charge non existant."),
                             ({"1;P;Nodal;1;0;0;-1000;0;0;0"}, {"101;ELU;1;1"}, "Le chargement nodal 1 est appliqué sur un degré de liberté bloqué.")}
                ' Nodes and bar stay those of the cantilever; only loads and combinations change,
                ' so each tuple isolates one message.
                Ouvrir(Flm({"1;0;0;0;Encastrement", "2;1000;0;0;Libre"}, {"1;1;2;IPE 200;Enc-Enc;S235"}, cas.Item1, cas.Item2))
                Assert.Equal({cas.Item3}, Calculer())
                ' A refused data set must leave calcul_effectue False, not a partial result.
                Assert.False(UI(Function() calcul_effectue))
            Next
            ' Node 3 exists but no bar uses it.
            Ouvrir(Flm({"1;0;0;0;Encastrement", "2;1000;0;0;Libre", "3;0;1000;0;Libre"}, {"1;1;2;IPE 200;Enc-Enc;S235"}, {"1;P;Nodal;2;0;0;-1000;0;0;0"}, {}))
            Assert.Equal({"Le noeud 3 n'est pas extrémité de barre."}, Calculer())
            ' A node on a sloping bar, with decimals: the warning is answered No.
            Ouvrir(Flm({"1;0;0;0;Encastrement", "2;1000;0;1000.5;Libre", "3;600;0;600.3;Libre", "4;600;1000;600.3;Encastrement"}, {"1;1;2;IPE 200;Enc-Enc;S235", "2;3;4;IPE 200;Enc-Enc;S235"}, {"1;P;Nodal;2;0;0;-1000;0;0;0"}, {}))
            ' Node 3 lies on bar 1: at 0.6 of its length, 0.6 × (1000, 0, 1000.5) = (600, 0,
            ' 600.3), decimals included. Answering No stops the run, and the message text is
            ' compared exactly, spacing included.
            Assert.Equal({"Le noeud 3 n'appartient pas à la barre 1 .Voulez-vous continuer ?"}, MessagesDe(Sub() Forms.Données_définition.Lancement_calculs.PerformClick(), DialogResult.No))
            ' A coordinate that is not a number ends the node list before that node.
            Ouvrir(Porte_a_faux)
            ' The second node's x becomes text, so that node is lost and bar 1 points to a missing
            ' node.
            UI(Sub() Fichiers.Saisir(Forms.Données_définition.Tableau_noeud, 1, 1, "mille"))
            Assert.Equal({"La barre 1 est définie par un noeud non existant."}, Calculer())
            ' A model with no support: the stiffness is singular.
            Ouvrir(Flm({"1;0;0;0;Libre", "2;1000;0;0;Libre"}, {"1;1;2;IPE 200;Enc-Enc;S235"}, {"1;P;Nodal;2;0;0;-1000;0;0;0"}, {}))
            ' Without any support the stiffness matrix cannot be inverted, and only this message
            ' comes back.
            Assert.Equal({"Calcul impossible car matrice non inversible. Vérifiez vos conditions limites."}, Calculer())
        Finally
            Fermer()
        End Try
    End Sub
    ' A results window from the home window's Résultats menu: its lists, a value, a filter on the
    ' first case, -1 decimals (back to the window's default), text (no decimals) then 3, then Fermer unless garder.
    Shared Sub Fenetre(item As ToolStripMenuItem, forme As Func(Of Form), elements As String, lignes As Integer, col As Integer, valeur As Double, Optional garder As Boolean = False)
        ' Everything runs in a single UI call, so the window's state cannot change between the
        ' clicks and the asserts.
        UI(Sub()
               item.PerformClick()
               Dim f = forme(), c = Function(n As String) f.Controls(n)
               ' départ keeps the column's first format, so the -1 case can be checked against it.
               Dim g = f.Controls.OfType(Of DataGridView).First, cas = CType(c("ListBox2"), ListBox), départ = g.Columns(col).DefaultCellStyle.Format
               Assert.True(f.Visible)
               Assert.Equal(elements, String.Join(",", CType(c("ListBox1"), ListBox).Items.Cast(Of Object)))
               Assert.Equal("1,2,101", String.Join(",", cas.Items.Cast(Of Object)))
               Assert.Equal(lignes, g.RowCount)
               Proche(valeur, CDbl(g(col, 0).Value))
               cas.SetSelected(0, False)
               ' Unselecting case 1 leaves two of the three cases: 6 rows become 4, and 3 become 2
               ' (integer division).
               Assert.Equal(lignes * 2 \ 3, g.RowCount)
               cas.SetSelected(0, True)
               c("TextBox1").Text = "-1"
               CType(c("Button2"), Button).PerformClick()
               Assert.Equal(départ, g.Columns(col).DefaultCellStyle.Format)
               c("TextBox1").Text = "trois"
               CType(c("Button2"), Button).PerformClick()
               ' Text is taken as no decimals, so the format keeps only its point.
               Assert.Equal("0.", g.Columns(col).DefaultCellStyle.Format)
               c("TextBox1").Text = "3"
               CType(c("Button2"), Button).PerformClick()
               Assert.Equal("0.000", g.Columns(col).DefaultCellStyle.Format)
               ' garder leaves the window open for a caller that still needs it.
               If Not garder Then CType(c("Button1"), Button).PerformClick() : Assert.False(f.Visible)
           End Sub)
    End Sub

    <Fact>
    Sub Resultats_refusent_avant_le_calcul_puis_listent_filtrent_et_se_ferment()
        Dim a = UI(Function() Forms.Accueil)
        Try
            Ouvrir(Porte_a_faux)
            ' Every results menu, modal one included, must refuse while no calculation has run.
            For Each item In {a.Déplacements, a.Efforts, a.Réactions, a.Contraintes, a.AnalyseModale}
                Assert.Equal({"Le calcul n'a pas encore tourné."}, MessagesDe(Sub() item.PerformClick()))
            Next
            Calculer()
            ' A static calculation: the modal results still refuse.
            Assert.Equal({"Le calcul n'a pas encore tourné."}, MessagesDe(Sub() a.AnalyseModale.PerformClick()))
            ' Two nodes × three cases give 6 rows, and the first row is fixed node 1, hence 0. The
            ' bars have two ends × three cases, and the single support gives 3 rows.
            Fenetre(a.Déplacements, Function() Forms.Résultats_Déplacements, "1,2", 6, 4, 0)
            Fenetre(a.Efforts, Function() Forms.Résultats_efforts, "1", 6, 7, -1000)
            Fenetre(a.Réactions, Function() Forms.Résultats_Réactions, "1", 3, 4, 1000)
            Fenetre(a.Contraintes, Function() Forms.Résultats_Contraintes, "1", 6, 4, -1000000.0 / 194300)
            ' A data error found after a calculation: the earlier results are gone, the menu refuses.
            UI(Sub() Forms.Données_définition.Tableau_charge.Item(3, 0).Value = "3")
            Assert.Equal({"Le cas de charge 1 est appliqué sur un noeud ou une barre non existant."}, Calculer())
            ' The refusal must also drop the earlier results, not just skip the new ones.
            Assert.Equal({"Le calcul n'a pas encore tourné."}, MessagesDe(Sub() a.Déplacements.PerformClick()))
        Finally
            Fermer()
        End Try
    End Sub
    ' Export EXCEL of a results window: the sheet the Excel stand-in shows, as text, row by row.
    Shared Function Exporter(item As ToolStripMenuItem, forme As Func(Of Form)) As List(Of String())
        ' Button5 of the results window is the export button.
        UI(Sub()
               item.PerformClick()
               CType(forme().Controls("Button5"), Button).PerformClick()
           End Sub)
        ' The Excel grid only fills when the program is idle, so the sheet is polled up to 100
        ' times at 50 ms, about 5 s. Returning Nothing on an empty grid means trying again.
        For i = 1 To 100
            Threading.Thread.Sleep(50)
            Dim feuille = UI(Function()
                                 Dim x = Windows.Forms.Application.OpenForms.Cast(Of Form).First(Function(f) f.Text = "Excel")
                                 Dim g = CType(x.Controls(0), TabControl).TabPages(0).Controls.OfType(Of DataGridView).First
                                 If g.RowCount = 0 Then Return Nothing
                                 ' Cells are read through the grid, so numbers come back formatted
                                 ' by NumberFormat, as text such as "-0.08169".
                                 Dim lignes = Enumerable.Range(0, g.RowCount).Select(Function(l) Enumerable.Range(0, g.ColumnCount).Select(Function(k) CStr(g(k, l).Value)).ToArray).ToList
                                 ' Both windows are closed so the next export finds its own
                                 ' "Excel" form, not this one.
                                 x.Close() : forme().Close()
                                 Return lignes
                             End Function)
            If feuille IsNot Nothing Then Return feuille
        Next
        ' After the time limit the caller gets Nothing and fails on its first index.
        Return Nothing
    End Function

    <Fact>
    Sub Export_EXCEL_de_chaque_fenetre_de_resultats()
        Dim a = UI(Function() Forms.Accueil)
        Try
            Ouvrir(Porte_a_faux)
            Calculer()
            Dim d = Exporter(a.Déplacements, Function() Forms.Résultats_Déplacements)
            Assert.Equal({"Noeud", "Cas", "Dx (mm)", "Dy (mm)", "Dz (mm)", "Rx (rad)", "Ry (rad)", "Rz (rad)"}, d(0))
            ' One header row and six data rows.
            Assert.Equal(7, d.Count)
            ' Row 4 is node 2, case 1, after the header and node 1's three cases.
            Assert.Equal({"2", "1", "0.00000", "0.00000", "-0.08169", "0.00000", "0.00012", "0.00000"}, d(4))
            Dim e = Exporter(a.Efforts, Function() Forms.Résultats_efforts)
            ' Without a code the weld and bolt ratio columns are removed: Traction and Cisaillement follow σ eq.
            Assert.Equal({"Barre", "Noeud", "Cas", "Fu (N)", "Fv (N)", "Fw (N)", "Mu (N.m)", "Mv (N.m)", "Mw (N.m)"}, e(0).Take(9))
            Assert.Equal({"σ eq (MPa)", "Traction (N)", "Cisaillement (N)"}, e(0).Skip(15).Take(3))
            ' First data row: case 1, Fw 1000 N, and Mv -1e6 N·mm shown as -1000.00 N·m.
            Assert.Equal({"1", "1000.00", "-1000.00"}, {e(1)(2), e(1)(5), e(1)(7)})
            Dim r = Exporter(a.Réactions, Function() Forms.Résultats_Réactions)
            Assert.Equal({"Noeud", "Cas", "Fx (N)", "Fy (N)", "Fz (N)", "Mx (N.m)", "My (N.m)", "Mz (N.m)"}, r(0).Take(8))
            ' Combination 101 row: My = 1.35 × (-1000) + 1.5 × (-500) = -2100 N·m.
            Assert.Equal({"1", "101", "2850.00", "-2100.00"}, {r(3)(0), r(3)(1), r(3)(4), r(3)(6)})
            Dim c = Exporter(a.Contraintes, Function() Forms.Résultats_Contraintes)
            Assert.Equal({"Barre", "Noeud", "Cas", "Axial (MPa)", "Flexion Y (MPa)"}, c(0).Take(5))
            Assert.Equal({"1", "-5.15", "1.07"}, {c(1)(2), c(1)(4), c(1)(7)})
        Finally
            Fermer()
        End Try
    End Sub
    ' Cantilever frequencies f = (1.875²/2πL²)·√(EI/ρA), in SI units; one element is about 0.5 % stiff.
    Shared Function Poutre(I As Double) As Double
        ' L = 1 m, so L² drops out; E = 2.1e11 Pa, ρ = 7850 kg/m³ and A = 0.002848 m². For IY this
        ' gives about 239 Hz.
        Return 1.875 ^ 2 / (2 * Math.PI) * Math.Sqrt(210000000000.0 * I / (7850 * 0.002848))
    End Function

    <Fact>
    Sub Analyse_modale_donne_les_frequences_de_la_poutre()
        Try
            Ouvrir(Porte_a_faux)
            ' Passing True checks the modal box before the run.
            Assert.StartsWith("Le calcul a été effectué en", Calculer(True).Single)
            Dim f = UI(Function()
                           Forms.Accueil.AnalyseModale.PerformClick()
                           Dim r = Forms.Résultats_Modale, g = r.Tableau_résultats_modale
                           Assert.True(r.Visible)
                           Assert.Equal("0.000", g.Columns(1).DefaultCellStyle.Format)
                           ' "1" gives one decimal; "-2" then brings back the default three.
                           r.TextBox1.Text = "1" : r.Button2.PerformClick()
                           Assert.Equal("0.0", g.Columns(1).DefaultCellStyle.Format)
                           r.TextBox1.Text = "-2" : r.Button2.PerformClick()
                           Assert.Equal("0.000", g.Columns(1).DefaultCellStyle.Format)
                           Dim v = Enumerable.Range(0, g.RowCount).Select(Function(l) CDbl(g(1, l).Value)).ToList
                           r.Button1.PerformClick()
                           Assert.False(r.Visible)
                           Return v
                       End Function)
            ' 6 unknowns: bending about y and z, axial (√(3E/ρ)/2πL) and torsion, each found once.
            Assert.Equal(6, f.Count)
            ' No NaN may be listed among the frequencies.
            Assert.All(f, Sub(x) Assert.False(Double.IsNaN(x)))
            ' The axial term is √(3 × 2.1e11 / 7850) / 2π ≈ 1426 Hz. Each expected frequency must
            ' be matched within 1 %.
            For Each attendu In {Poutre(0.00001943), Poutre(0.000001424), Math.Sqrt(3 * 210000000000.0 / 7850) / (2 * Math.PI)}
                Assert.Contains(f, Function(x) Math.Abs(x / attendu - 1) < 0.01)
            Next
        Finally
            Fermer()
        End Try
    End Sub
    ' Options → Statique then Options → Modale, through their forms; the next calculation uses them.
    Shared Sub Options(statique As Boolean, nombre As String, iterations As String, precision As String)
        ' Both forms are filled and confirmed in one call, static first, so a refused modal entry
        ' stops after the static option was already set.
        UI(Sub()
               Forms.Accueil.StatiqueToolStripMenuItem.PerformClick()
               Forms.Options_Statique.CheckBox1.Checked = statique
               Forms.Options_Statique.Button1.PerformClick()
               Forms.Accueil.ModaleToolStripMenuItem.PerformClick()
               Dim o = Forms.Options_Modale
               o.TextBox1.Text = nombre : o.TextBox2.Text = iterations : o.TextBox3.Text = precision
               o.Button1.PerformClick()
           End Sub)
    End Sub

    <Fact>
    Sub Options_statique_et_modale_servent_au_calcul_suivant()
        Try
            UI(Sub()
                   Forms.Accueil.ModaleToolStripMenuItem.PerformClick()
                   Dim o = Forms.Options_Modale
                   ' The modal form's defaults before any change.
                   Assert.Equal({"10", "5000", "1E-20"}, {o.TextBox1.Text, o.TextBox2.Text, o.TextBox3.Text})
                   o.Button2.PerformClick()
               End Sub)
            ' A value that is not a number, or fewer than one mode, is refused and nothing changes.
            Assert.Equal({"Une erreur de saisie a été commise."}, MessagesDe(Sub() Options(True, "-3", "2000", "1E-20")))
            ' "dix" refuses the whole entry, so even the valid "3" is not taken.
            Assert.Equal({"Une erreur de saisie a été commise."}, MessagesDe(Sub() Options(True, "3", "dix", "1E-20")))
            ' After a refusal the form stays open with its text, so correcting TextBox2 alone is
            ' enough to accept 3 and 2000.
            UI(Sub()
                   Assert.True(Forms.Options_Modale.Visible)
                   Assert.Equal(10, modale_nombre)
                   Forms.Options_Modale.TextBox2.Text = "2000"
                   Forms.Options_Modale.Button1.PerformClick()
                   Assert.False(Forms.Options_Modale.Visible)
                   Assert.Equal({3, 2000}, {modale_nombre, modale_iterations})
               End Sub)
            Ouvrir(Porte_a_faux)
            Calculer(True)
            ' Shear deformation adds PL/(G·AZ), G = E/2(1+ν).
            Proche(-1000.0 * 1000 ^ 3 / (3 * EIy) - 1000.0 * 1000 / (210000 / 2.6 * 1120), UI(Function() resultats_deplacements(2, 1).DZ))
            ' Three modes are listed, as set by modale_nombre.
            Assert.Equal(3, UI(Function()
                                   Forms.Accueil.AnalyseModale.PerformClick()
                                   Dim n = Forms.Résultats_Modale.Tableau_résultats_modale.RowCount
                                   Forms.Résultats_Modale.Close()
                                   Return n
                               End Function))
        Finally
            ' The defaults are put back even on failure, so later tests run with the static option
            ' off and 10/5000/1E-20.
            Options(False, "10", "5000", "1E-20")
            Fermer()
        End Try
        ' Checked after Finally: the restore must have switched energie_cisaillement back off.
        Assert.Equal(False, energie_cisaillement)
    End Sub
End Class
