Imports System.IO
Imports System.Reflection

' Fichier menu (Nouveau, Ouvrir, Enregistrer, Conversion, Charpente, répertoires), colours, Aide, Centrer.
Public Class Fichiers
    ' The forms of the program's own thread (My.Forms keeps one set per thread).
    Friend Shared Function f() As Garsavik.My.MyProject.MyForms
        ' The My.Forms accessor is evaluated inside UI so the collection returned belongs to the
        ' program's thread; A and D go through this function, so every call to either crosses to
        ' that thread again.
        Return UI(Function() Garsavik.My.MyProject.Forms)
    End Function
    ''' <summary>
    ''' Reading a default instance through My.Forms creates the form when none exists yet, so
    ''' calling A or D can bring a fresh window into being.
    ''' </summary>
    Shared Function A() As Accueil
        Return f.Accueil
    End Function
    Shared Function D() As Données_définition
        Return f.Données_définition
    End Function
    ''' <summary>
    ''' Scratch folder: Copie and the folder test create it, and the tests that fill it delete it at
    ''' their end.
    ''' </summary>
    Shared ReadOnly Dossier As String = Path.Combine(Path.GetTempPath, "garsavik_fichiers")
    ''' <summary>
    ''' Three levels above the test binaries, where Copie expects the example .flm files.
    ''' </summary>
    Shared ReadOnly Exemples As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "..", "..")

    ' A click the user makes on a control or a grid cell (the protected On... the control raises).
    Shared Sub Clic(c As Control, Optional col As Integer = -1, Optional ligne As Integer = -1)
        ' For a grid the current cell is moved first, so the handler sees the clicked cell as
        ' current; a grid passed without col and ligne fails here on the index -1.
        Dim g = TryCast(c, DataGridView)
        If g IsNot Nothing Then g.CurrentCell = g(col, ligne)
        ' Non-grid controls get OnClick with EventArgs.Empty; grids get OnCellContentClick with
        ' the same column and row as the current cell.
        c.GetType.GetMethod(If(g Is Nothing, "OnClick", "OnCellContentClick"), BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c, {If(g Is Nothing, EventArgs.Empty, New DataGridViewCellEventArgs(col, ligne))})
    End Sub

    ' Text typed into a grid cell through its editor, as the user types it: the cell must take it.
    Shared Sub Saisir(g As DataGridView, col As Integer, ligne As Integer, texte As String)
        ' BeginEdit(True) selects the cell's whole content, so the text set next replaces the old
        ' value instead of being added to it.
        g.CurrentCell = g(col, ligne)
        g.BeginEdit(True)
        g.EditingControl.Text = texte
        ' EndEdit returns False when the grid refuses the value, so the assertion fails on any
        ' typed text the cell rejects.
        Assert.True(g.EndEdit())
    End Sub

    Shared Sub Nouveau()
        ' MessagesDe runs the click and answers each message box with the result given, here Yes,
        ' so an unsaved model is dropped without asking further.
        MessagesDe(Sub() A.Nouveau.PerformClick(), DialogResult.Yes)
    End Sub

    ' Closes the data window without saving and checks no handler failed.
    Shared Sub Fermer()
        ' Answering Yes closes even a modified model without saving.
        MessagesDe(Sub() Clic(D.Fermer), DialogResult.Yes)
        ' The backing field is read first so that checking for a window does not create one
        ' through the default instance; closed means either no window at all or a hidden one.
        UI(Sub() Assert.False(Garsavik.My.MyProject.Forms.m_Données_définition IsNot Nothing AndAlso D.Visible))
        Assert.Empty(Erreurs)
    End Sub

    Shared Function Ouvrir(fichier As String) As List(Of String)
        ' The file answer is queued before the click so it is waiting when the open dialog
        ' appears; the returned list holds the texts of the message boxes, answered Yes.
        Fichier_choisi(fichier)
        Return MessagesDe(Sub() A.Ouvrir.PerformClick(), DialogResult.Yes)
    End Function

    Shared Function Copie(nom As String) As String
        ' Each test works on an overwritten copy in Dossier, so edits and saves never touch the
        ' example files; the copy's path is returned.
        Directory.CreateDirectory(Dossier)
        Dim c = Path.Combine(Dossier, nom)
        File.Copy(Path.Combine(Exemples, nom), c, True)
        Return c
    End Function

    <Fact>
    Sub Nouveau_ouvre_les_grilles_et_leurs_boutons_et_Fermer_demande_si_modifie()
        UI(Sub() A.NewToolStripButton.PerformClick())
        UI(Sub()
               Assert.True(D.Visible And Garsavik.My.MyProject.Forms.Graphique.Visible)
               ' A new model starts with 20 node, bar and load rows and 17 combination rows.
               Assert.Equal({20, 20, 20, 17}, {D.Tableau_noeud.RowCount, D.Tableau_barre.RowCount, D.Tableau_charge.RowCount, D.Tableau_combi.RowCount})
               Assert.Contains("Libre", D.Appui.Items.Cast(Of String))
               Assert.Contains("HEA 200", D.Profilé.Items.Cast(Of String))
               Assert.Contains("S235", D.Matériau.Items.Cast(Of String))
               Assert.Equal("Libre", D.Tableau_noeud(4, 19).Value)
               Assert.False(changement_donnees)
               ' Each add button appends one row numbered after the last: 20 rows become 21, and
               ' the new row carries 21 in column 0.
               Clic(D.Ajout_ligne_noeud) : Clic(D.Ajout_ligne_barre) : Clic(D.Ajout_ligne_chargement) : Clic(D.Ajout_ligne_combi)
               Assert.Equal({21, 21, 21, 18}, {D.Tableau_noeud.RowCount, D.Tableau_barre.RowCount, D.Tableau_charge.RowCount, D.Tableau_combi.RowCount})
               Assert.Equal({21, 21, 21}, {D.Tableau_noeud(0, 20).Value, D.Tableau_barre(0, 20).Value, D.Tableau_charge(0, 20).Value})
               ' New rows get defaults: Libre support, the first profile in the list, a Nodal load
               ' and a coefficient of 1.
               Assert.Equal({"Libre", D.Profilé.Items(0), "Nodal", "1"}, {D.Tableau_noeud(4, 20).Value, D.Tableau_barre(3, 20).Value, D.Tableau_charge(2, 20).Value, D.Tableau_combi(3, 17).Value})
               ' Decimals typed over the default angle and coefficient are taken.
               Saisir(D.Tableau_combi, 3, 0, "1.35")
               ' The typed text is kept as the string "1.35", with a point as separator.
               Assert.Equal("1.35", D.Tableau_combi(3, 0).Value)
               ' A bar row entered with no node copies profile, liaison, material and angle from the row above.
               D.Tableau_barre(3, 0).Value = "IPE 300" : D.Tableau_barre(4, 0).Value = "Art-Enc"
               Saisir(D.Tableau_barre, 6, 0, "7.5")
               ' Moving the current cell onto row 1 triggers the copy from row 0.
               D.Tableau_barre.CurrentCell = D.Tableau_barre(1, 1)
               Assert.Equal({"IPE 300", "Art-Enc", "7.5"}, {D.Tableau_barre(3, 1).Value, D.Tableau_barre(4, 1).Value, D.Tableau_barre(6, 1).Value})
               ' Once row 1 has nodes 1 and 2, entering it again does not take the profile just
               ' changed on row 0: row 1 keeps IPE 300.
               D.Tableau_barre(1, 1).Value = 1 : D.Tableau_barre(2, 1).Value = 2 : D.Tableau_barre(3, 0).Value = "HEA 200"
               D.Tableau_barre.CurrentCell = D.Tableau_barre(1, 1)
               Assert.Equal("IPE 300", D.Tableau_barre(3, 1).Value)
               ' A load row greys and empties the columns its type does not use.
               D.Tableau_charge(7, 0).Value = 5 : D.Tableau_charge(2, 0).Value = "Linéique"
               ' Entering the row applies its type: under Linéique, column 7 becomes read-only and
               ' the 5 typed into it is emptied, while the header of column 6 becomes PZ (N/mm).
               D.Tableau_charge.CurrentCell = D.Tableau_charge(1, 0)
               Assert.True(D.Tableau_charge(7, 0).ReadOnly And Not D.Tableau_charge(6, 0).ReadOnly)
               Assert.Equal({"", "PZ (N/mm)"}, {D.Tableau_charge(7, 0).Value, D.Tableau_charge.Columns(6).HeaderText})
               ' Under Dilatation thermique, column 5 is locked and greyed in Silver while column
               ' 4 stays editable.
               D.Tableau_charge(2, 1).Value = "Dilatation thermique"
               D.Tableau_charge.CurrentCell = D.Tableau_charge(1, 1)
               Assert.True(D.Tableau_charge(5, 1).ReadOnly And Not D.Tableau_charge(4, 1).ReadOnly)
               Assert.Equal(Color.Silver, D.Tableau_charge(5, 1).Style.BackColor)
               ' Row 2 still has the default Nodal type, so column 7 is editable again: the
               ' headers follow whichever row is current.
               D.Tableau_charge.CurrentCell = D.Tableau_charge(1, 2)
               Assert.False(D.Tableau_charge(7, 2).ReadOnly)
               Assert.Equal("MX (N.m)", D.Tableau_charge.Columns(7).HeaderText)
               ' Combination pairs added then removed, the delete column staying last.
               Clic(D.Rajout_colonnes_combi) : Clic(D.Rajout_colonnes_combi)
               ' Each click adds one Cas/Coef pair: 7 columns become 9, the new pair is Cas3 and
               ' Coef3 at 6 and 7 with a coefficient of 1, and the button column moves to 8.
               Assert.Equal(9, D.Tableau_combi.ColumnCount)
               Assert.Equal({"Cas3", "Coef3", "1"}, {D.Tableau_combi.Columns(6).Name, D.Tableau_combi.Columns(7).Name, D.Tableau_combi(7, 0).Value})
               Assert.IsType(Of DataGridViewButtonColumn)(D.Tableau_combi.Columns(8))
               ' One removal takes off the last pair, so 9 columns fall back to 7 and Coef2 is
               ' again at 5.
               Clic(D.Suppression_colonnes_combi)
               Assert.Equal(7, D.Tableau_combi.ColumnCount)
               Assert.Equal("Coef2", D.Tableau_combi.Columns(5).Name)
           End Sub)
        ' Delete a row by its button: Annuler keeps it, OK removes it; another column's click deletes nothing.
        Assert.Single(MessagesDe(Sub() Clic(D.Tableau_noeud, D.Tableau_noeud.ColumnCount - 1, 0), DialogResult.Cancel))
        ' Column 1 of the load grid is not a delete column, so clicking it raises no message.
        Assert.Empty(MessagesDe(Sub() Clic(D.Tableau_charge, 1, 0)))
        ' Answering OK deletes node row 0: 21 rows become 20, and the next row keeps its number 2
        ' without renumbering (checked below).
        MessagesDe(Sub() Clic(D.Tableau_noeud, D.Tableau_noeud.ColumnCount - 1, 0), DialogResult.OK)
        ' After the pair removal, column 6 is the combination grid's delete column: 18 rows become
        ' 17.
        MessagesDe(Sub() Clic(D.Tableau_combi, 6, 0), DialogResult.OK)
        UI(Sub()
               Assert.Equal({20, 2, 17}, {D.Tableau_noeud.RowCount, D.Tableau_noeud(0, 0).Value, D.Tableau_combi.RowCount})
               Garsavik.My.MyProject.Forms.Graphique.Hide()
               ' Vue shows the graph window again after it was hidden.
               Clic(D.Vue)
               Assert.True(Garsavik.My.MyProject.Forms.Graphique.Visible)
               ' Edits, additions and deletions above set the change flag that makes Fermer ask.
               Assert.True(changement_donnees)
           End Sub)
        ' Fermer asks when the model changed: Non keeps the window.
        Assert.Equal({"Voulez-vous vraiment fermer sans sauvegarder ?"}, MessagesDe(Sub() Clic(D.Fermer), DialogResult.No))
        UI(Sub() Assert.True(D.Visible))
        ' Fermer answers Yes, so the modified model is dropped.
        Fermer()
    End Sub

    <Fact>
    Sub Mailleur_coupe_les_barres_choisies_et_garde_leurs_articulations()
        Nouveau()
        UI(Sub()
               ' Each node goes to the row whose index is the position of x + z in {0, 1000,
               ' 2000}: (0,0) to row 0, (1000,0) to row 1, (1000,1000) to row 2; x goes into
               ' column 1, y = 0 into column 2, z into column 3.
               For Each n In {({0, 0}), ({1000, 0}), ({1000, 1000})}
                   Dim l = Array.IndexOf({0, 1000, 2000}, n(0) + n(1))
                   D.Tableau_noeud(1, l).Value = n(0) : D.Tableau_noeud(2, l).Value = 0 : D.Tableau_noeud(3, l).Value = n(1)
               Next
               ' Bar 1 runs from node 1 to node 2 as Enc-Art, and bar 2 from node 2 to node 3 as
               ' Art-Art.
               D.Tableau_barre(1, 0).Value = 1 : D.Tableau_barre(2, 0).Value = 2 : D.Tableau_barre(4, 0).Value = "Enc-Art"
               D.Tableau_barre(1, 1).Value = 2 : D.Tableau_barre(2, 1).Value = 3 : D.Tableau_barre(4, 1).Value = "Art-Art"
               ' The list holds the numbers of the bars that have nodes.
               Assert.Equal({1, 2}, D.liste_barres.Items.Cast(Of Integer))
               ' A zero count leaves the bar whole.
               D.liste_barres.SetSelected(0, True)
               D.TextBox1.Text = "0" : Clic(D.bouton_mailleur)
               Assert.Equal({1, 2, "Enc-Art"}, {D.Tableau_barre(1, 0).Value, D.Tableau_barre(2, 0).Value, D.Tableau_barre(4, 0).Value})
               Assert.Equal(20, D.Tableau_noeud.RowCount)
               ' Four pieces along bar 1, from x = 0 to x = 1000, add three nodes at 250, 500 and
               ' 750, placed in rows 3 to 5 and numbered 4 to 6.
               D.TextBox1.Text = "4" : Clic(D.bouton_mailleur)
               Assert.Equal({250.0, 500.0, 750.0}, {D.Tableau_noeud(1, 3).Value, D.Tableau_noeud(1, 4).Value, D.Tableau_noeud(1, 5).Value})
               Assert.Equal({4, 5, 6}, {D.Tableau_noeud(0, 3).Value, D.Tableau_noeud(0, 4).Value, D.Tableau_noeud(0, 5).Value})
               ' barre(l) joins the two nodes and the liaison of bar row l.
               Dim barre = Function(l As Integer) String.Join(" ", D.Tableau_barre(1, l).Value, D.Tableau_barre(2, l).Value, D.Tableau_barre(4, l).Value)
               ' The original row becomes the last segment and keeps the pin at node 2.
               Assert.Equal({"6 2 Enc-Art", "1 4 Enc-Enc", "4 5 Enc-Enc", "5 6 Enc-Enc"}, {barre(0), barre(2), barre(3), barre(4)})
               ' Bar 2 runs from (1000,0) to (1000,1000); two pieces add one node 7 at z = 500 in
               ' row 6.
               D.liste_barres.ClearSelected() : D.liste_barres.SetSelected(1, True)
               D.TextBox1.Text = "2" : Clic(D.bouton_mailleur)
               ' Its original row now runs from node 3 to node 7 and the added row from node 2 to
               ' node 7, both Art-Enc, and the bar list grows from 5 to 6.
               Assert.Equal({"3 7 Art-Enc", "2 7 Art-Enc"}, {barre(1), barre(5)})
               Assert.Equal(1000.0, D.Tableau_noeud(1, 6).Value)
               Assert.Equal(500.0, D.Tableau_noeud(3, 6).Value)
               Assert.Equal(6, D.liste_barres.Items.Count)
           End Sub)
        Fermer()
    End Sub

    <Fact>
    Sub Ouvrir_Enregistrer_sous_et_Enregistrer_relisent_le_meme_modele()
        Dim aucun = Copie("example_aucun.flm"), codeti = Copie("example_codeti.flm"), sortie = Path.Combine(Dossier, "sortie.flm")
        ' The output is deleted first so a file left by an earlier run cannot pass the
        ' comparisons.
        File.Delete(sortie)
        Assert.Empty(Ouvrir(aucun))
        UI(Sub()
               ' The example holds 4 nodes, 3 bars, 2 loads and 1 combination with 7 columns;
               ' numbers read from the file come back as strings such as "3000.0".
               Assert.Equal({4, 3, 2, 1, 7}, {D.Tableau_noeud.RowCount, D.Tableau_barre.RowCount, D.Tableau_charge.RowCount, D.Tableau_combi.RowCount, D.Tableau_combi.ColumnCount})
               Assert.Equal({"3000.0", "IPE 300", "Linéique", "101", "1.35"}, {D.Tableau_noeud(3, 1).Value, D.Tableau_barre(3, 1).Value, D.Tableau_charge(2, 0).Value, D.Tableau_combi(0, 0).Value, D.Tableau_combi(3, 0).Value})
               ' The window's title is the path of the open file.
               Assert.Equal(aucun, D.Text)
               Assert.False(changement_donnees)
           End Sub)
        ' Enregistrer sous cancelled keeps the change flagged, then written under a new name.
        UI(Sub() D.Tableau_noeud(3, 3).Value = "2500")
        ' Each queued action answers the next dialog shown; this one presses its cancel button.
        Dialogues.Enqueue(Sub(f) CType(f.CancelButton, Button).PerformClick())
        UI(Sub() A.EnregistrerSous.PerformClick())
        Assert.True(changement_donnees)
        Fichier_choisi(sortie)
        UI(Sub() A.EnregistrerSous.PerformClick())
        ' Saving under a name clears the change flag.
        Assert.False(changement_donnees)
        Dim attendu = File.ReadAllLines(aucun)
        ' The written file must equal the source line for line, except the line that holds the
        ' edited coordinate.
        attendu(57) = "2500"
        Assert.Equal(attendu, File.ReadAllLines(sortie))
        ' Enregistrer writes to the same file, which reopens to the same grids.
        UI(Sub() D.Tableau_charge(6, 0).Value = "-7.5")
        ' Enregistrer writes to the current file, now sortie, and confirms with one message.
        Assert.Equal({"Enregistrement OK."}, MessagesDe(Sub() A.SaveToolStripButton.PerformClick()))
        Assert.Empty(Ouvrir(sortie))
        ' The value written as 2500 reads back as "2500.0"; CStr is used because the load value
        ' may not be held as a string.
        UI(Sub() Assert.Equal({"2500.0", "-7.5"}, {D.Tableau_noeud(3, 3).Value, CStr(D.Tableau_charge(6, 0).Value)}))
        ' Opening asks when the model changed; Non leaves it open and no dialog comes.
        UI(Sub() D.Tableau_noeud(1, 0).Value = "1")
        ' The single question is answered No, so no open dialog is shown and sortie stays open.
        Assert.Single(MessagesDe(Sub() A.OpenToolStripButton.PerformClick(), DialogResult.No))
        UI(Sub() Assert.Equal(sortie, D.Text))
        ' A CODETI file sets the code, its columns and the Tuyauterie item, and is written back the same.
        Assert.Single(Ouvrir(codeti))
        UI(Sub()
               Assert.Equal({"CODETI", "f1", "CODETI activé"}, {CStr(activation_code), contrainte_codeti, A.TuyauterieToolStripMenuItem.Text})
               ' Under CODETI the combination grid has 8 columns and the load grid 12.
               Assert.Equal({8, 12}, {D.Tableau_combi.ColumnCount, D.Tableau_charge.ColumnCount})
               Assert.Equal("3000", D.Tableau_barre(9, 0).Value)
           End Sub)
        File.Delete(sortie)
        ' The output is deleted and chosen again so that the dialog writes a new file.
        Fichier_choisi(sortie)
        UI(Sub() A.EnregistrerSous.PerformClick())
        ' Same layout; under CODETI the weld stress is written as f (150 for f1).
        Dim l = File.ReadAllLines(sortie)
        ' After the first three lines come the code, the stress name, ELU and the NOEUDS header.
        Assert.Equal({"CODETI", "f1", "ELU", "NOEUDS"}, l.Skip(3).Take(4))
        Assert.Equal(File.ReadAllLines(codeti).Length, l.Length)
        ' A cut file ends in the reader's message.
        File.WriteAllLines(sortie, File.ReadAllLines(aucun).Take(40))
        Assert.Equal({"La lecture ne s'est pas passée correctement."}, Ouvrir(sortie))
        ' The program started with a file as argument: Main sets chemin_fichier and doubleclic, Accueil_Load reads it.
        Fermer()
        UI(Sub()
               ' Sets the two values Main sets when the program is started with a file.
               chemin_fichier = aucun : doubleclic = True
               ' Accueil_Load is called directly, with the home window as sender.
               A.Accueil_Load(A, EventArgs.Empty)
               Assert.True(D.Visible)
               ' Opening the aucun file after the CODETI one sets the code back to aucun and
               ' relabels the menu item.
               Assert.Equal({"aucun", "Code désactivé", aucun}, {CStr(activation_code), A.TuyauterieToolStripMenuItem.Text, D.Text})
               Assert.Equal(3, D.Tableau_barre.RowCount)
           End Sub)
        Fermer()
        ' Removes the scratch folder with the copies and the output.
        Directory.Delete(Dossier, True)
    End Sub

    <Fact>
    Sub Conversion_xls_flm_ecrit_calcul_flm_que_Ouvrir_lit()
        ' The workbook is written under calcul.xls in the startup folder, the name Conversion
        ' reads, and the result is expected beside it with the .flm extension.
        Dim xls = Path.Combine(Application.StartupPath, "calcul.xls"), flm = Path.ChangeExtension(xls, ".flm")
        ' classeur(x) builds four sheets, each a header row followed by data, with x as node 2's
        ' X; Nothing leaves that cell empty.
        Dim classeur = Function(x As Object) New Dictionary(Of String, Object(,)) From {
            {"Noeuds", {{"N", "X", "Y", "Z", "Appui"}, {1, 0, 0, 0, "Encastrement"}, {2, x, 0, 3000, "Libre"}}},
            {"Barres", {{"N", "N1", "N2", "Profilé", "Liaisons", "Matériau", "Angle"}, {1, 1, 2, "HEA 200", "Art-Enc", "S235", -90}}},
            {"Chargements", {{"N", "Nom", "Type", "Loc", "FX", "FY", "FZ", "MX", "MY", "MZ"}, {1, "G", "Nodal", "2", 1000, 0, -5.5, 0, 0, 0}}},
            {"Combinaisons", {{"N", "Nom", "Cas", "Coef"}, {101, "ELU", 1, 1.35}}}}
        Try
            Ecrire_classeur(xls, classeur(-250))
            Assert.Equal({"Conversion achevée avec succès."}, MessagesDe(Sub() A.Conversion.PerformClick()))
            ' The converted file opens with no message.
            Assert.Empty(Ouvrir(flm))
            UI(Sub()
                   Assert.Equal({2, 1, 1, 1, 5}, {D.Tableau_noeud.RowCount, D.Tableau_barre.RowCount, D.Tableau_charge.RowCount, D.Tableau_combi.RowCount, D.Tableau_combi.ColumnCount})
                   ' X = -250 reads back as "-250.0"; the angle and the load are passed through
                   ' CStr because they may not be strings.
                   Assert.Equal({"-250.0", "Encastrement", "Art-Enc", "-90", "-5.5", "1.35"}, {D.Tableau_noeud(1, 1).Value, D.Tableau_noeud(4, 0).Value, D.Tableau_barre(4, 0).Value, CStr(D.Tableau_barre(6, 0).Value), CStr(D.Tableau_charge(6, 0).Value), D.Tableau_combi(3, 0).Value})
               End Sub)
            Fermer()
            ' A workbook lacking a value ends in the code's message.
            Ecrire_classeur(xls, classeur(Nothing))
            Assert.Equal({"Le fichier Excel n'est pas compatible."}, MessagesDe(Sub() A.Conversion.PerformClick()))
        Finally
            ' Both files are removed even when an assertion fails, so the next run starts without
            ' them.
            File.Delete(xls) : File.Delete(flm)
        End Try
    End Sub

    <Fact>
    Sub Charpente_Eurocode_construit_le_portique_dans_les_grilles()
        UI(Sub() A.CharpenteEC1.PerformClick())
        UI(Sub()
               ' The first picture of step 1 sets type_charpente to 1 and opens step 2.
               Clic(f.Charpente_form01.PictureBox1)
               Assert.Equal(1, type_charpente)
               Dim f2 = f.Charpente_form02
               Assert.True(f2.Visible)
               f2.hauteur.Text = "8" : f2.angle.Text = "80" : f2.largeur.Text = "20" : f2.entraxe.Text = "5" : f2.longueur.Text = "30"
               f2.ListBox1.SelectedItem = "HEA 200" : f2.ListBox2.SelectedItem = "IPE 300"
           End Sub)
        ' Out-of-range angle, then a missing material, keep the step open.
        Assert.Equal({"L'angle défini n'est pas pris en charge."}, MessagesDe(Sub() Clic(f.Charpente_form02.PictureBox2)))
        UI(Sub() f.Charpente_form02.angle.Text = "15")
        ' With the angle at 15, the missing material is what stops the step.
        Assert.Equal({"Profilés ou matériau non défini"}, MessagesDe(Sub() Clic(f.Charpente_form02.PictureBox2)))
        UI(Sub()
               f.Charpente_form02.ListBox3.SelectedItem = "S235"
               Clic(f.Charpente_form02.PictureBox2)
               Dim f3 = f.Charpente_form03
               Assert.True(f3.Visible)
               ' The help buttons open the maps and roughness pictures.
               Dim aides As New Dictionary(Of Control, Form) From {{f3.carte_vent, f.Charpente_form04}, {f3.carte_neige, f.Charpente_form05}, {f3.Button1, f.Charpente_form06},
                   {f3.Button2, f.Charpente_form08}, {f3.Button3, f.Charpente_form09}, {f3.Button4, f.Charpente_form10}, {f3.Button5, f.Charpente_form11}}
               ' Each help window is closed after its check so that the next click opens it again.
               For Each aide In aides
                   Clic(aide.Key)
                   Assert.True(aide.Value.Visible)
                   Assert.All(aide.Value.Controls.OfType(Of PictureBox), Sub(p) Assert.NotNull(p.Image))
                   aide.Value.Close()
               Next
               Assert.Equal({"Carte des vents", "Rugosité IIIb"}, {f.Charpente_form04.Text, f.Charpente_form10.Text})
               f3.G.Text = "50" : f3.Vbase.Text = "24" : f3.rugosite.SelectedIndex = 2 : f3.region_neige.SelectedItem = "A2"
           End Sub)
        ' With no model open, building the portal into the grids raises no message.
        Assert.Empty(MessagesDe(Sub() f.Charpente_form03.Button6.PerformClick()))
        UI(Sub()
               Assert.True(D.Visible)
               ' Counts only the rows whose column 1 was filled, leaving out empty default rows.
               Dim lignes = Function(g As DataGridView) g.Rows.Cast(Of DataGridViewRow).Count(Function(r) r.Cells(1).Value IsNot Nothing)
               ' The portal fills 9 nodes, 8 bars and 51 loads.
               Assert.Equal({9, 8, 51}, {lignes(D.Tableau_noeud), lignes(D.Tableau_barre), lignes(D.Tableau_charge)})
               Assert.Equal({"Encastrement", "Libre", "HEA 200", "IPE 300", "S235"}, {D.Tableau_noeud(4, 0).Value, D.Tableau_noeud(4, 1).Value, D.Tableau_barre(3, 0).Value, D.Tableau_barre(3, 1).Value, D.Tableau_barre(5, 1).Value})
               Assert.Equal({"Linéique", "2/3/4/5/6/7"}, {D.Tableau_charge(2, 0).Value, D.Tableau_charge(3, 0).Value})
               ' G = 50 daN/m² on 5 m: 2.5 N/mm downwards.
               Assert.Equal(-2.5, CDbl(D.Tableau_charge(6, 0).Value), 6)
           End Sub)
        ' A second portal at 10°, where zones F, G and I all take a pressure coefficient of 0.1: Non to
        ' closing the first keeps it, Oui builds the new one, with the same wind on bars 2 and 6.
        Dim vent_b6 = UI(Function() D.Tableau_charge(6, 8).Value)
        UI(Sub()
               A.CharpenteEC1.PerformClick()
               Clic(f.Charpente_form01.PictureBox1)
               Dim f2 = f.Charpente_form02
               f2.hauteur.Text = "8" : f2.angle.Text = "10" : f2.largeur.Text = "20" : f2.entraxe.Text = "5" : f2.longueur.Text = "30"
               f2.ListBox1.SelectedItem = "HEA 200" : f2.ListBox2.SelectedItem = "IPE 300" : f2.ListBox3.SelectedItem = "S235"
               Clic(f2.PictureBox2)
           End Sub)
        Assert.Equal({"Voulez-vous vraiment fermer sans sauvegarder ?"}, MessagesDe(Sub() f.Charpente_form03.Button6.PerformClick(), DialogResult.No))
        ' Answering No leaves the first portal's value in place.
        Assert.Equal(vent_b6, UI(Function() D.Tableau_charge(6, 8).Value))
        ' Answering Yes replaces the grids with the second portal.
        MessagesDe(Sub() f.Charpente_form03.Button6.PerformClick(), DialogResult.Yes)
        UI(Sub()
               Assert.NotEqual(vent_b6, D.Tableau_charge(6, 8).Value)
               ' Rows 4 and 8 hold the same wind value under the new angle.
               Assert.Equal(D.Tableau_charge(6, 4).Value, D.Tableau_charge(6, 8).Value)
               ' The step 3 window stays open after building, so it is closed here.
               f.Charpente_form03.Close()
           End Sub)
        Fermer()
    End Sub

    ' Answers the folder dialog: the folder chosen and OK, or Annuler when Nothing.
    Shared Sub Dossier_choisi(chemin As String)
        Dialogues.Enqueue(Sub(fo)
                              ' The path is set on the home window's FolderBrowserDialog1 before
                              ' the button is pressed, so the program reads the chosen folder from
                              ' it.
                              If chemin IsNot Nothing Then A.FolderBrowserDialog1.SelectedPath = chemin
                              CType(If(chemin Is Nothing, fo.CancelButton, fo.AcceptButton), Button).PerformClick()
                          End Sub)
    End Sub

    <Fact>
    Sub Repertoire_par_defaut_et_Chemin_base_ecrivent_repertoire_txt()
        ' The current repertoire.txt bytes, or Nothing when the file does not exist, are kept
        ' together with the two globals so that Finally can restore them.
        Dim txt = Path.Combine(Application.StartupPath, "repertoire.txt"), avant = If(File.Exists(txt), File.ReadAllBytes(txt), Nothing)
        Dim fichiers = repertoire_fichier, base = repertoire_base
        Directory.CreateDirectory(Dossier)
        Try
            ' The folder dialog answered with OK on the folder chosen.
            For Each c In {Tuple.Create(A.Repertoire_defaut, Dossier, "Stockage du répertoire par défaut des fichiers OK"), Tuple.Create(A.CheminBaseToolStripMenuItem, Application.StartupPath, "Stockage du répertoire de la base OK")}
                Dossier_choisi(c.Item2)
                Assert.Equal({c.Item3}, MessagesDe(Sub() c.Item1.PerformClick()))
            Next
            ' The file holds the files folder on its first line and the base folder on its second.
            Assert.Equal({Dossier, Application.StartupPath}, File.ReadAllLines(txt))
            UI(Sub() Assert.Equal({Dossier, Application.StartupPath}, {repertoire_fichier, repertoire_base}))
            ' Annuler writes nothing.
            Dossier_choisi(Nothing)
            Assert.Empty(MessagesDe(Sub() A.Repertoire_defaut.PerformClick()))
            ' After Annuler the first line still holds the folder stored earlier.
            Assert.Equal(Dossier, File.ReadAllLines(txt)(0))
        Finally
            repertoire_fichier = fichiers : repertoire_base = base
            ' A file that did not exist before is deleted rather than rewritten.
            If avant Is Nothing Then File.Delete(txt) Else File.WriteAllBytes(txt, avant)
            Directory.Delete(Dossier, True)
        End Try
    End Sub

    <Fact>
    Sub Personnalisation_couleurs_enregistre_les_17_couleurs_relues_au_demarrage()
        ' The colour file's bytes are kept and written back in Finally.
        Dim txt = Path.Combine(Application.StartupPath, "couleur.txt"), livré = File.ReadAllBytes(txt)
        Dim choisie = Color.FromArgb(255, 10, 20, 30)
        Try
            UI(Sub() A.PersonnalisationCouleursToolStripMenuItem.PerformClick())
            ' The colour dialog: OK takes the colour picked, Annuler keeps the old one.
            Dialogues.Enqueue(Sub(fo)
                                  f.Personnalisation_couleurs.ColorDialog1.Color = choisie
                                  fo.Controls.OfType(Of Button).First(Function(b) b.Text = "OK").PerformClick()
                              End Sub)
            ' The click opens the colour dialog, which the first queued action answers with OK on
            ' the chosen colour.
            UI(Sub() Clic(f.Personnalisation_couleurs.PictureBox1))
            ' Kept before the cancelled pick, to show that Annuler leaves this colour unchanged.
            Dim u2 = couleur_u2
            Dialogues.Enqueue(Sub(fo)
                                  f.Personnalisation_couleurs.ColorDialog1.Color = choisie
                                  CType(fo.CancelButton, Button).PerformClick()
                              End Sub)
            UI(Sub() Clic(f.Personnalisation_couleurs.PictureBox12))
            UI(Sub()
                   Assert.Equal({choisie, u2}, {f.Personnalisation_couleurs.PictureBox1.BackColor, f.Personnalisation_couleurs.PictureBox12.BackColor})
                   ' Enregistrer writes the colours and hides the form.
                   f.Personnalisation_couleurs.Enregistrer.PerformClick()
                   Assert.False(f.Personnalisation_couleurs.Visible)
               End Sub)
            Dim lignes = File.ReadAllLines(txt)
            ' Each colour is written on its own line as an ARGB integer: PictureBox1's at index 0
            ' and PictureBox12's at index 11.
            Assert.Equal(17, lignes.Length)
            Assert.Equal({choisie.ToArgb.ToString, u2.ToArgb.ToString}, {lignes(0), lignes(11)})
            ' What Main and Accueil_Load run at the next start.
            UI(Sub()
                   couleur_fond = Color.White
                   f.Personnalisation_couleurs.lecture_couleur()
                   Assert.Equal(choisie.ToArgb, couleur_fond.ToArgb)
               End Sub)
        Finally
            File.WriteAllBytes(txt, livré)
            ' Reading the restored file again puts back the colours later tests expect.
            UI(Sub() f.Personnalisation_couleurs.lecture_couleur())
        End Try
        Assert.NotEqual(choisie.ToArgb, couleur_fond.ToArgb)
        Assert.Empty(Erreurs)
    End Sub

    <Fact>
    Sub Aide_Copyright_et_Centrer()
        Dim visionneuse = Path.Combine(Path.GetTempPath, "visionneuse"), vu = visionneuse & ".txt"
        ' A shell script that writes its arguments to vu stands as the viewer named by
        ' MONO_HELP_VIEWER.
        File.WriteAllText(visionneuse, "#!/bin/sh" & vbLf & "echo ""$@"" > " & vu & vbLf)
        Process.Start("chmod", "+x " & visionneuse).WaitForExit()
        Environment.SetEnvironmentVariable("MONO_HELP_VIEWER", visionneuse)
        Try
            Assert.Empty(MessagesDe(Sub() A.HelpToolStripButton.PerformClick()))
            ' The viewer runs in its own process, so the file is waited for up to 50 × 100 ms,
            ' five seconds.
            For i = 1 To 50
                If File.Exists(vu) Then Exit For
                Threading.Thread.Sleep(100)
            Next
            Assert.Contains("http://www.aide-logiciel.example", File.ReadAllText(vu))
        Finally
            ' Clears the variable and removes both files even when an assertion fails.
            Environment.SetEnvironmentVariable("MONO_HELP_VIEWER", Nothing)
            File.Delete(visionneuse) : File.Delete(vu)
        End Try
        Dim m = MessagesDe(Sub() A.Copyright.PerformClick())
        Assert.StartsWith("Garsavik version 8.2.0 internet par ", m.Single)
        Nouveau()
        UI(Sub()
               D.Left = 300 : D.Width = 100
               f.Graphique.WindowState = FormWindowState.Minimized
               A.CentrerToolStripMenuItem.PerformClick()
               ' Centrer puts the data window at the left and gives both windows half the home
               ' width less 14: a home width of 1214 gives 600 each, and the graph starts at 600.
               Dim moitié = (A.Width - 14) \ 2
               Assert.Equal({0, moitié, moitié, moitié}, {D.Left, D.Width, f.Graphique.Left, f.Graphique.Width})
               ' Centrer also brings a minimized graph window back to normal and gives it the data
               ' window's height.
               Assert.Equal(FormWindowState.Normal, f.Graphique.WindowState)
               Assert.Equal(D.Height, f.Graphique.Height)
           End Sub)
        Fermer()
    End Sub

    <Fact>
    Sub Quitter_et_la_case_de_fermeture_terminent_le_programme_avec_la_vue_3D_ouverte()
        ' Each in a copy of the program of its own, which really ends.
        For Each boîte In {False, True}
            ' A new domain with the same setup, so that ending the program ends only its copy;
            ' Finally unloads it even when the check fails.
            Dim domaine = AppDomain.CreateDomain("Fin", Nothing, AppDomain.CurrentDomain.SetupInformation)
            Try
                ' Fin inherits MarshalByRefObject, so the call returns a proxy and Quitter runs
                ' inside the new domain.
                Dim copie = CType(domaine.CreateInstanceAndUnwrap(GetType(Fin).Assembly.FullName, GetType(Fin).FullName), Fin)
                ' "True True" means the thread ended and the database was closed, with no error
                ' message added after them.
                Assert.Equal("True True", copie.Quitter(boîte))
            Finally
                AppDomain.Unload(domaine)
            End Try
        Next
    End Sub
End Class

' The program started in the domain this is made in: Nouveau, then Quitter or the home window's close box.
' Whether its thread ended and its database is closed, then the errors.
Public Class Fin
    Inherits MarshalByRefObject

    Function Quitter(ByVal boîte As Boolean) As String
        ' Nouveau opens the data and graph windows before quitting.
        MessagesDe(Sub() Garsavik.My.MyProject.Forms.Accueil.Nouveau.PerformClick())
        UI(Sub()
               Assert.True(Garsavik.My.MyProject.Forms.Graphique.Visible)
               ' boîte chooses between the home window's close box and the Quitter menu item.
               If boîte Then
                   Garsavik.My.MyProject.Forms.Accueil.Close()
               Else
                   Garsavik.My.MyProject.Forms.Accueil.QuitterToolStripMenuItem.PerformClick()
               End If
           End Sub)
        Mycommand.CommandText = "SELECT Nom FROM APPUIS"
        ' Running the shared command throws once the connection is closed; Record.Exception
        ' catches the exception instead of failing.
        Dim fermée As Boolean = Record.Exception(Sub() Mycommand.ExecuteReader()) IsNot Nothing
        ' Terminé and fermée come first, then each error message, so any error makes the result
        ' longer than "True True".
        Return String.Join(" ", {CStr(Terminé()), CStr(fermée)}.Concat(Erreurs.Select(Function(e) e.Message)))
    End Function
End Class
