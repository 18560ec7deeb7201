Imports System.Math
Imports System.Data.OleDb
Imports System.Text
Imports Microsoft.DirectX

Public Class Données_définition
    ' Status of the last bar added from the 3D view (Structures3D.Ajout_Barre).
    Public CodeStatus As Integer
    ''' <summary>
    ''' One point of a bar being split: its node number and coordinates.
    ''' </summary>
    Private Structure structure_noeuds_coupes
        Dim numero As Integer
        Dim coordX As Double
        Dim coordY As Double
        Dim coordZ As Double
    End Structure

    ''' <summary>
    ''' Set after the first error so the missing-support message shows once; nothing in this class
    ''' clears it.
    ''' </summary>
    Dim data_error_noeud As Boolean = False
    Dim data_error_barre As Boolean = False
    ''' <summary>
    ''' True while the mesher rewrites the grids, so that maj_liste_barres leaves the selection
    ''' alone.
    ''' </summary>
    Dim encours_maillage As Boolean = False
    ''' <summary>
    ''' Order matters. Combo items are read from the database before any default is taken from
    ''' Items(0), and rows exist before cells are addressed. config_code runs after the default rows
    ''' so it can fill its new columns, and remplissage runs last because it writes into those
    ''' columns.
    ''' </summary>
    Public Sub Données_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        CheckBox1.Checked = False
        Panel_bouton_droite.Left = Me.Width - Panel_bouton_droite.Width - 16 ' resize pour conserver les boutons vers la droite de la fenêtre

        CenterToParent() 'on centre le formulaire sur la fenêtre principale
        fichier_existant = True 'pour permettre la création de boites de lignes dans le tableau

        'on remplit le tableau avec les valeurs de la base de données
        Tableau_noeud.RowCount = 20
        Dim i As Integer

        'remplissage de la colonne des appuis
        Mycommand.CommandText = "SELECT Nom FROM APPUIS ORDER BY Nom"
        ' Each reader is closed before Mycommand is reused, since an open reader keeps the
        ' connection busy and the next ExecuteReader would fail.
        Dim MyReader As OleDbDataReader = Mycommand.ExecuteReader()
        While MyReader.Read
            Appui.Items.Add(MyReader.GetString(0))
        End While
        MyReader.Close()

        For i = 1 To Tableau_noeud.RowCount
            Tableau_noeud(0, i - 1).Value = i
            ' "Libre" must be among the names read from APPUIS, otherwise the cell raises
            ' Tableau_noeud.DataError.
            Tableau_noeud(4, i - 1).Value = "Libre"
        Next

        Tableau_barre.RowCount = 20

        'remplissage de la colonne des profilés
        Dim reader_profile As OleDbDataReader
        Mycommand.CommandText = "SELECT PROFILE FROM OMARO ORDER BY PROFILE"
        reader_profile = Mycommand.ExecuteReader()
        While reader_profile.Read
            Profilé.Items.Add(reader_profile.GetString(0))
        End While
        reader_profile.Close()

        'remplissage de la colonne des matériaux
        Dim reader_materiau As OleDbDataReader
        Mycommand.CommandText = "SELECT MATERIAU FROM MATERIAU ORDER BY MATERIAU"
        reader_materiau = Mycommand.ExecuteReader()
        While reader_materiau.Read
            Matériau.Items.Add(reader_materiau.GetString(0))
        End While
        reader_materiau.Close()


        ' boucle pour générer automatiquement les chiffres de la première colonne du tableau
        For i = 1 To Tableau_barre.RowCount
            Tableau_barre(0, i - 1).Value = i
            ' Items(0) needs at least one row in OMARO and one in MATERIAU; an empty table makes
            ' this index throw.
            Tableau_barre(3, i - 1).Value = Profilé.Items(0)
            Tableau_barre(4, i - 1).Value = Liaisons.Items(0)
            Tableau_barre(5, i - 1).Value = Matériau.Items(0)
            Tableau_barre(6, i - 1).Value = "0"
        Next

        Tableau_charge.RowCount = 20
        For i = 1 To Tableau_charge.RowCount
            Tableau_charge(0, i - 1).Value = i
            Tableau_charge(2, i - 1).Value = "Nodal"
        Next

        Tableau_combi.RowCount = 17
        ' Matches the five designer columns: number, name, case, coefficient and deletion.
        Tableau_combi.ColumnCount = 5
        For i = 1 To Tableau_combi.RowCount
            ' Column 3 is the first coefficient, which defaults to 1.
            Tableau_combi(3, i - 1).Value = "1"
        Next

        'modification du tableau si l'on est une configuration particulière
        If activation_code <> "aucun" Then
            config_code()
        End If

        'remplissage du tableau si l'on ouvre un fichier donnée
        If ouverture_fichier = True Then
            remplissage()
            Me.Text = chemin_fichier
        End If

    End Sub
    ''' <summary>
    ''' Adds the design-code columns. Each grid loses its deletion column first and gets it back at
    ''' the end, so the deletion column stays last, as suppression_ligne requires. On loads and
    ''' combinations the category combo ends up at ColumnCount - 2.
    ''' </summary>
    Public Sub config_code()
        Dim i As Integer
        Dim col_cas As New DataGridViewComboBoxColumn
        Dim col_coef As New DataGridViewComboBoxColumn
        Dim col_suppression_combi As New DataGridViewButtonColumn
        Dim col_suppression_charge As New DataGridViewButtonColumn
        Dim col_suppression_barre As New DataGridViewButtonColumn

        With col_cas
            .Resizable = DataGridViewTriState.False
            .SortMode = DataGridViewColumnSortMode.NotSortable
            .AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
        End With

        With col_coef
            .Resizable = DataGridViewTriState.False
            .SortMode = DataGridViewColumnSortMode.NotSortable
            .AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
        End With


        With col_suppression_combi
            .Resizable = DataGridViewTriState.False
            .SortMode = DataGridViewColumnSortMode.NotSortable
            .AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
            .UseColumnTextForButtonValue = True
            .Text = "Suppression"
        End With

        With col_suppression_charge
            .Resizable = DataGridViewTriState.False
            .SortMode = DataGridViewColumnSortMode.NotSortable
            .AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
            .UseColumnTextForButtonValue = True
            .Text = "Suppression"
        End With

        With col_suppression_barre
            .Resizable = DataGridViewTriState.False
            .SortMode = DataGridViewColumnSortMode.NotSortable
            .AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
            .UseColumnTextForButtonValue = True
            .Text = "Suppression"
        End With


        If activation_code = "CODETI" Then
            col_cas.Items.Add("normal")
            col_coef.Items.Add("normal")
            col_cas.Items.Add("exceptionnel")
            col_coef.Items.Add("exceptionnel")
            col_cas.HeaderText = "CODETI"
            col_coef.HeaderText = "CODETI"
        End If

        If activation_code = "RCC-M" Then
            col_cas.Items.Add("0AB")
            col_coef.Items.Add("0AB")
            col_cas.Items.Add("C")
            col_coef.Items.Add("C")
            col_cas.Items.Add("D")
            col_coef.Items.Add("D")
            col_cas.HeaderText = "RCC-M"
            col_coef.HeaderText = "RCC-M"
        End If

        ' Removing deletion leaves 8 bar columns, so the buckling coefficient becomes column 8,
        ' the buckling length column 9, and deletion column 10.
        Tableau_barre.Columns.Remove(Tableau_barre.Columns(Tableau_barre.ColumnCount - 1)) 'suppression de la colonne de suppression
        Tableau_barre.Columns.Add("Coefficient_flambement", "Coef flamb.")
        Tableau_barre.Columns.Add("Longueur_flambement", "L flamb. (mm)")
        Tableau_barre.Columns.Add(col_suppression_barre)

        With Tableau_barre.Columns(Tableau_barre.ColumnCount - 3)
            .Width = 10
            .Resizable = DataGridViewTriState.False
            .SortMode = DataGridViewColumnSortMode.NotSortable
            .AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
        End With
        With Tableau_barre.Columns(Tableau_barre.ColumnCount - 2)
            .Width = 10
            .Resizable = DataGridViewTriState.False
            .SortMode = DataGridViewColumnSortMode.NotSortable
            .AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
        End With

        ' déclaration des noeuds par défaut comme appuis (ancrage)
        For i = 1 To Tableau_barre.RowCount
            ' Column 8 is the buckling coefficient column just added, with 2 as every row's
            ' default.
            Tableau_barre(8, i - 1).Value = 2
        Next

        ' The load category becomes column 10, the index Ajout_ligne_chargement and remplissage
        ' write to.
        Tableau_charge.Columns.Remove(Tableau_charge.Columns(Tableau_charge.ColumnCount - 1)) 'suppression de la colonne de suppression
        Tableau_charge.Columns.Add(col_cas)
        Tableau_charge.Columns.Add(col_suppression_charge)
        'déclaration de la catégorie normal par défaut
        For i = 1 To Tableau_charge.RowCount
            If activation_code = "CODETI" Then Tableau_charge(Tableau_charge.ColumnCount - 2, i - 1).Value = "normal"
            If activation_code = "RCC-M" Then Tableau_charge(Tableau_charge.ColumnCount - 2, i - 1).Value = "0AB"
        Next

        Tableau_combi.Columns.Remove(Tableau_combi.Columns(Tableau_combi.ColumnCount - 1)) 'suppression de la colonne de suppression
        Tableau_combi.Columns.Add(col_coef)
        Tableau_combi.Columns.Add(col_suppression_combi)
        'déclaration de la catégorie normal par défaut
        For i = 1 To Tableau_combi.RowCount
            If activation_code = "CODETI" Then Tableau_combi(Tableau_combi.ColumnCount - 2, i - 1).Value = "normal"
            If activation_code = "RCC-M" Then Tableau_combi(Tableau_combi.ColumnCount - 2, i - 1).Value = "0AB"
        Next

    End Sub
    Private Sub Fermer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Fermer.Click
        ' Closes without asking only when no change has been flagged.
        If changement_donnees = False Then
            fermeture()
        Else
            Dim result_fermeture As MsgBoxResult = MsgBox("Voulez-vous vraiment fermer sans sauvegarder ?", MsgBoxStyle.YesNo, "Confirmation de fermeture")
            If result_fermeture = MsgBoxResult.Yes Then
                fermeture()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Resets the shared state and closes the related windows. Testing m_Graphique rather than
    ''' Graphique keeps the My.Forms default instance from being created only to be closed.
    ''' </summary>
    Public Sub fermeture()
        'on ferme le graphique et on remet toutes les variables à 0.
        If Not My.Forms.m_Graphique Is Nothing Then Graphique.Close()
        calcul_effectue = False
        ouverture_fichier = False
        doubleclic = False
        fichier_existant = False
        changement_donnees = False
        affichage_platine = False
        numero_chargement = 0
        Barre_Selectionnee = -1
        remise_a_zero_variables()

        Résultats_Contraintes.Close()
        Résultats_Déplacements.Close()
        Résultats_efforts.Close()
        Résultats_Modale.Close()
        Résultats_Réactions.Close()

        Ancrage.Close()
        Assemblages.Close()

        Me.Close()

    End Sub

    Private Sub Ajout_ligne_noeud_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Ajout_ligne_noeud.Click
        encours_modif = True
        'permet de réaliser automatiquement des nouvelles lignes
        Tableau_noeud.Rows.Add()
        'permet de réaliser l'incrémentation des lignes
        Dim compteur_incrementeur As Integer
        compteur_incrementeur = Tableau_noeud.RowCount - 1
        If compteur_incrementeur > 0 Then
            ' Previous row's number plus one, not the largest in the grid. If the last row is 20,
            ' the new row is 21 even when 5 was deleted.
            Tableau_noeud(0, Tableau_noeud.RowCount - 1).Value = CInt(Tableau_noeud(0, Tableau_noeud.RowCount - 2).Value) + 1
        Else
            Tableau_noeud(0, Tableau_noeud.RowCount - 1).Value = 1
        End If
        Tableau_noeud(4, Tableau_noeud.RowCount - 1).Value = "Libre"
        encours_modif = False
    End Sub
    Private Sub Tableau_noeud_CellValueChanged1(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Tableau_noeud.CellValueChanged
        changement_donnees_graphique = True
        changement_donnees = True
        ' Under a code, every node change recomputes all buckling lengths.
        If activation_code <> "aucun" Then calcul_longueur_flambement()
    End Sub
    Private Sub Tableau_noeud_CellContentClick_1(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Tableau_noeud.CellContentClick


        Graphique.Arreter_Boucle()

        ' Column 5 is the plate button. Any other content click goes to suppression_ligne, which
        ' acts only on the last column.
        If Tableau_noeud.CurrentCell.ColumnIndex = 5 Then
            If CStr(Tableau_noeud(4, Tableau_noeud.CurrentCell.RowIndex).Value) = "Encastrement" Or _
                CStr(Tableau_noeud(4, Tableau_noeud.CurrentCell.RowIndex).Value) = "Rotule" Then

                ' The plate window reads noeud_platine_encours, so it is set before Show.
                noeud_platine_encours = Tableau_noeud(0, Tableau_noeud.CurrentCell.RowIndex).Value 'on communique à la fenêtre qui arrive le numéro du noeud et barre à traiter
                Ancrage.Show()
            Else
                MsgBox("Vous ne pouvez définir une platine que pour les rotules ou encastrements.")
            End If
        Else
            suppression_ligne(Tableau_noeud)
        End If

        changement_donnees_graphique = True 'permet de redessiner automatiquement le graphique à chaque changement de données
        changement_donnees = True

        Graphique.Lancer_Boucle()

    End Sub
    Private Sub Tableau_noeud_DataError1(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles Tableau_noeud.DataError
        If data_error_noeud = False Then MsgBox("Au moins un appui n'existe pas dans la base.")

        data_error_noeud = True
    End Sub



    '---------------------- MACRO POUR GENERER AUTOMATIQUEMENT UN NOEUD---------------
    Public Function Ajout_Noeud(ByVal Coord_X As Single, ByVal Coord_Y As Single, ByVal Coord_Z As Single, ByVal appui As String) As Integer

        ' Fills the first row with a missing coordinate, or appends a row, and returns the number
        ' from column 0.
        Dim i As Integer = Cherche_Cellule_Noeud_Inutilisee()
        If i = -1 Then
            Ajout_ligne_noeud_Click(Nothing, Nothing)
            i = Tableau_noeud.Rows.Count - 1 'on renvoie l'index de la ligne qui vient d'être rajoutée.
        End If

        ' Stored as Single values, while remplissage stores "0.0" strings; readers convert both.
        Tableau_noeud.Rows(i).Cells(1).Value = Coord_X
        Tableau_noeud.Rows(i).Cells(2).Value = Coord_Y
        Tableau_noeud.Rows(i).Cells(3).Value = Coord_Z
        Tableau_noeud.Rows(i).Cells(4).Value = appui

        changement_donnees = True
        changement_donnees_graphique = True

        Return Val(Tableau_noeud.Rows(i).Cells(0).Value)

    End Function

    '---------------------- MACRO POUR GENERER AUTOMATIQUEMENT UN DEPLACEMENT DE NOEUD---------------

    Public Sub Deplace_Noeud(ByVal Coord_X As Single, ByVal Coord_Y As Single, ByVal Coord_Z As Single, ByVal Numero_Noeud As Integer, ByVal IsVecteurDeTranslation As Boolean)

        Dim row As DataGridViewRow
        Dim Vecteur As Vector3
        For i = 0 To Tableau_noeud.Rows.Count - 1
            row = Tableau_noeud.Rows(i)
            ' Only the first row with this number changes. In translation mode, (100,0,0) moved by
            ' (10,5,0) gives (110,5,0).
            If CInt(row.Cells(0).Value) = Numero_Noeud Then
                If IsVecteurDeTranslation Then
                    ' Le tableau est en mm. La translation veut que 1 pixel = un mm
                    Vecteur = New Vector3(Val(row.Cells(1).Value), Val(row.Cells(2).Value), Val(row.Cells(3).Value))
                    row.Cells(1).Value = Vecteur.X + Coord_X
                    row.Cells(2).Value = Vecteur.Y + Coord_Y
                    row.Cells(3).Value = Vecteur.Z + Coord_Z
                Else
                    row.Cells(1).Value = Coord_X
                    row.Cells(2).Value = Coord_Y
                    row.Cells(3).Value = Coord_Z
                End If
                changement_donnees = True
                changement_donnees_graphique = True
                Exit For
            End If
        Next

    End Sub

    '---------------------- MACRO POUR SUPPRIMER AUTOMATIQUEMENT UN NOEUD---------------
    Public Function Supprimer_Noeud(ByVal Numero_Noeud As Integer, Optional ByVal WithDialog As Boolean = True) As Boolean
        Dim trouve As Boolean
        Dim resultat_dialog As DialogResult
        ' WithDialog False skips the confirmation, as Supprimer_Noeud_inutilisé needs. Bars using
        ' the node are not touched.
        If WithDialog Then
            resultat_dialog = MsgBox("Etes-vous certain de vouloir supprimer le noeud " & Numero_Noeud & " ?", MsgBoxStyle.OkCancel, "Confirmation de suppression")
        Else
            resultat_dialog = DialogResult.OK
        End If


        Dim FinFonction As Boolean

        ' MsgBoxResult.Ok and DialogResult.OK both have the value 1, so this comparison holds.
        If resultat_dialog = DialogResult.OK Then
            For i = 0 To Tableau_noeud.Rows.Count - 1
                If CInt(Tableau_noeud.Rows(i).Cells(0).Value) = Numero_Noeud Then
                    ' Ce noeud est à effacer car est la source.
                    Tableau_noeud.Rows.RemoveAt(i)
                    trouve = True
                    Exit For
                End If
            Next
        End If

        If trouve Then
            FinFonction = True
            ' Des Données ont changés
            changement_donnees = True
            changement_donnees_graphique = True
        End If

        ' True only when the deletion was confirmed and a row was found.
        Supprimer_Noeud = FinFonction

    End Function

    Public Function Supprimer_Noeud(ByVal ParamArray Numero_Noeuds() As Integer) As Boolean
        Dim message As String = Nothing
        Dim dialog_resultat As DialogResult
        Dim trouve, FinFonction As Boolean
        Dim num As Integer

        For Each num_n As Integer In Numero_Noeuds
            ' = Nothing is also true for "". For 3, 7 and 12 this builds "3, 7, 12".
            If message = Nothing Then
                message = num_n.ToString
            Else
                message &= ", " & num_n.ToString
            End If
        Next

        dialog_resultat = MsgBox("Etes-vous certain de vouloir supprimer les noeuds " & message & " ?", MsgBoxStyle.OkCancel, "Confirmation de suppression")
        If dialog_resultat = DialogResult.OK Then

            ' Première passe à la recherche s'il y a des noeuds avec ces valeurs.
            For i As Integer = Tableau_noeud.Rows.Count - 1 To 0 Step -1
                ' Rows are visited bottom-up so that RemoveAt(i) only shifts rows already checked.
                ' Exit For removes at most one row per i.
                num = CInt(Val(Tableau_noeud.Rows(i).Cells(0).Value))
                For Each num_n As Integer In Numero_Noeuds
                    If num = num_n Then
                        Tableau_noeud.Rows.RemoveAt(i)
                        ' Il y a des noeuds à effacer
                        trouve = True
                        Exit For
                    End If
                Next
            Next i
        End If

        If trouve Then
            FinFonction = True
            ' Des Données ont changés
            changement_donnees = True
            changement_donnees_graphique = True
        End If

        Supprimer_Noeud = FinFonction
    End Function

    ''' <summary>
    ''' A row counts as unused when any of X, Y or Z is Nothing. A partly filled row is reused and
    ''' overwritten, while cells holding "" do not count as empty.
    ''' </summary>
    Private Function Cherche_Cellule_Noeud_Inutilisee(Optional ByVal Index_debut As Integer = 0) As Integer
        Dim i As Integer

        For i = Index_debut To Tableau_noeud.Rows.Count - 1
            If Tableau_noeud.Rows(i).Cells(1).Value Is Nothing Or _
            Tableau_noeud.Rows(i).Cells(2).Value Is Nothing Or _
            Tableau_noeud.Rows(i).Cells(3).Value Is Nothing Then

                Return i

            End If
        Next
        Return -1

    End Function


    Private Sub Ajout_ligne_barre_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Ajout_ligne_barre.Click
        encours_modif = True
        'permet de réaliser automatiquement des nouvelles lignes
        Tableau_barre.Rows.Add()
        'permet de réaliser l'incrémentation des lignes
        Dim compteur_incrementeur As Integer
        compteur_incrementeur = Tableau_barre.RowCount - 1
        If compteur_incrementeur > 0 Then
            Tableau_barre(0, compteur_incrementeur).Value = CInt(Tableau_barre(0, compteur_incrementeur - 1).Value) + 1
        Else
            Tableau_barre(0, compteur_incrementeur).Value = 1
        End If
        Tableau_barre(3, compteur_incrementeur).Value = Profilé.Items(0)
        Tableau_barre(4, compteur_incrementeur).Value = Liaisons.Items(0)
        Tableau_barre(5, compteur_incrementeur).Value = Matériau.Items(0)
        Tableau_barre(6, compteur_incrementeur).Value = "0"

        ' Column 8 exists only under a code; 2 is the same default as in config_code.
        If activation_code <> "aucun" Then Tableau_barre(8, compteur_incrementeur).Value = 2 'on déclare les noeuds rajoutés comme étant des noeuds d'ancrage

        encours_modif = False
        ' Called after encours_modif is cleared, otherwise it would return early.
        maj_liste_barres()
    End Sub
    ''' <summary>
    ''' Copies columns 3 to 6 from the row above when the entered row has neither node set. This
    ''' runs on every cell entered in such a row, so until a node number is typed, choices in
    ''' columns 3 to 6 are replaced again. Setting CurrentCell from code also triggers it.
    ''' </summary>
    Private Sub Tableau_barre_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Tableau_barre.CellEnter
        'permet de conserver le profilé, les liaisons et le matériau d'une ligne à l'autre et évite d'avoir à entrer à chaque fois les mêmes données.
        If Tableau_barre(1, Tableau_barre.CurrentCell.RowIndex).Value Is Nothing And _
            Tableau_barre(2, Tableau_barre.CurrentCell.RowIndex).Value Is Nothing And _
            Tableau_barre.CurrentCell.RowIndex >= 1 Then


            Tableau_barre(3, Tableau_barre.CurrentCell.RowIndex).Value = Tableau_barre(3, Tableau_barre.CurrentCell.RowIndex - 1).Value
            Tableau_barre(4, Tableau_barre.CurrentCell.RowIndex).Value = Tableau_barre(4, Tableau_barre.CurrentCell.RowIndex - 1).Value
            Tableau_barre(5, Tableau_barre.CurrentCell.RowIndex).Value = Tableau_barre(5, Tableau_barre.CurrentCell.RowIndex - 1).Value
            Tableau_barre(6, Tableau_barre.CurrentCell.RowIndex).Value = Tableau_barre(6, Tableau_barre.CurrentCell.RowIndex - 1).Value

        End If

    End Sub
    Private Sub Tableau_barre_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Tableau_barre.CellValueChanged
        changement_donnees_graphique = True 'permet de redessiner automatiquement le graphique à chaque changement de données
        changement_donnees = True
        If activation_code <> "aucun" Then calcul_longueur_flambement()
        maj_liste_barres()

    End Sub

    Private Sub Tableau_barre_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Tableau_barre.CellContentClick

        Graphique.Arreter_Boucle()  'on annule tous les calculs sur le graphique le temps de modifier les données

        ' Column 7 is the assemblies button in both layouts, because the code columns are added
        ' after it.
        If Tableau_barre.CurrentCell.ColumnIndex = 7 Then
            ' Set before Show, since the assemblies window reads it.
            barre_assemblage_encours = Tableau_barre(0, Tableau_barre.CurrentCell.RowIndex).Value 'on communique à la fenêtre qui arrive le numéro de la barre à traiter
            Assemblages.Show()
        Else
            suppression_ligne(Tableau_barre)
        End If

        changement_donnees_graphique = True 'permet de redessiner automatiquement le graphique à chaque changement de données
        changement_donnees = True

        maj_liste_barres()

        Graphique.Lancer_Boucle() 'on relance le calcul sur le graphique

    End Sub
    Private Sub Tableau_barre_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles Tableau_barre.DataError
        ' One flag covers profiles and materials, so after the first message later errors of
        ' either kind stay silent.
        If data_error_barre = False Then
            If e.ColumnIndex = 3 Then MsgBox("Au moins un profilé n'existe pas dans la base.")
            If e.ColumnIndex = 5 Then MsgBox("Au moins un matériau n'existe pas dans la base.")
        End If
        data_error_barre = True
    End Sub
    '--------------------MACRO POUR GENERER AUTOMATIQUEMENT UNE BARRE-----------------------------
    Public Function Ajout_Barre(ByVal Numero_noeud1 As Integer, ByVal Numero_noeud2 As Integer, Optional ByRef Index_Cellule_barre As Integer = -1) As Integer
        If Numero_noeud1 = -1 Or Numero_noeud2 = -1 Then
            Return -1
        End If

        If Barre_existante(Numero_noeud1, Numero_noeud2) Then
            Return -1
        End If


        Index_Cellule_barre = Cherche_Cellule_Barre_Inutilisee()
        If Index_Cellule_barre = -1 Then
            Ajout_ligne_barre_Click(Nothing, Nothing)
            Index_Cellule_barre = Tableau_barre.Rows.Count - 1

            'On copie les valeurs de la cellule du dessus pour la suivante. 
            If Index_Cellule_barre > 0 Then
                Tableau_barre(3, Index_Cellule_barre).Value = Tableau_barre(3, Index_Cellule_barre - 1).Value
                Tableau_barre(4, Index_Cellule_barre).Value = Tableau_barre(4, Index_Cellule_barre - 1).Value
                Tableau_barre(5, Index_Cellule_barre).Value = Tableau_barre(5, Index_Cellule_barre - 1).Value
                Tableau_barre(6, Index_Cellule_barre).Value = Tableau_barre(6, Index_Cellule_barre - 1).Value

            End If

        End If

        'REMPLISSAGE DU TABLEAU
        Tableau_barre.Rows(Index_Cellule_barre).Cells(1).Value = Numero_noeud1
        Tableau_barre.Rows(Index_Cellule_barre).Cells(2).Value = Numero_noeud2

        Return Val(Tableau_barre.Rows(Index_Cellule_barre).Cells(0).Value)

    End Function

    Public Function Supprimer_Barre(ByVal Numero_Barre As Integer) As Boolean
        Dim trouve As Boolean

        ' -1 means no bar; False is returned without a dialog.
        If Numero_Barre = -1 Then Return False

        Dim resultat_dialog As DialogResult = MsgBox("Etes-vous certain de vouloir supprimer la barre " & Numero_Barre & " ?", MsgBoxStyle.OkCancel, "Confirmation de suppression")

        If resultat_dialog = DialogResult.OK Then
            For i = 0 To Tableau_barre.Rows.Count - 1
                If CInt(Tableau_barre.Rows(i).Cells(0).Value) = Numero_Barre Then
                    'Je supprimer cette barre
                    Tableau_barre.Rows.RemoveAt(i)
                    trouve = True
                    Exit For
                End If
            Next
        End If

        If trouve Then
            ' Des Données ont changés
            changement_donnees = True
            changement_donnees_graphique = True
            maj_liste_barres()
        End If

        Return trouve
    End Function

    Public Function Supprimer_Barre(ByVal ParamArray Numero_Barres() As Integer) As Boolean
        Dim trouve, FinFonction As Boolean
        Dim message As String = Nothing
        Dim dialog_result As DialogResult
        Dim numero_be As Integer

        ' An explicit Nothing stops here. A call with no arguments passes an empty array instead.
        If Numero_Barres Is Nothing Then Return False
        encours_modif = True
        ' Première passe pour regarder s'il y a vraiment quelque chose à supprimer et montrer le Dialog
        For Each num_n As Integer In Numero_Barres
            If message = Nothing Then
                message = num_n.ToString
            Else
                message &= ", " & num_n.ToString
            End If
        Next
        dialog_result = MsgBox("Etes-vous certain de vouloir supprimer les barres " & message & " ?", MsgBoxStyle.OkCancel, "Confirmation de suppression")

        If dialog_result = DialogResult.OK Then
            ' Première passe à la recherche s'il y a des barres avec ces valeurs.
            For i As Integer = Tableau_barre.Rows.Count - 1 To 0 Step -1
                ' Bottom-up for the same reason as with nodes.
                numero_be = CInt(Val(Tableau_barre.Rows(i).Cells(0).Value))
                For Each num_n As Integer In Numero_Barres
                    If numero_be = num_n Then
                        Tableau_barre.Rows.RemoveAt(i)
                        ' Il y a des barres à effacer
                        trouve = True
                        Exit For
                    End If
                Next
            Next i
        End If
        encours_modif = False
        If trouve Then
            FinFonction = True
            ' Des Données ont changés
            changement_donnees = True
            changement_donnees_graphique = True
            ' Unlike the single-bar overload, this also flags changement_rendu_graphique.
            changement_rendu_graphique = True
            maj_liste_barres()
        End If

        Return FinFonction

    End Function

    ''' <summary>
    ''' Same rule as for nodes: the first row with either node Nothing.
    ''' </summary>
    Public Function Cherche_Cellule_Barre_Inutilisee(Optional ByVal Index_debut As Integer = 0) As Integer
        Dim i As Integer

        For i = Index_debut To Tableau_barre.Rows.Count - 1
            If Tableau_barre.Rows(i).Cells(1).Value Is Nothing Or _
            Tableau_barre.Rows(i).Cells(2).Value Is Nothing Then

                Return i

            End If
        Next
        Return -1

    End Function

    ''' <summary>
    ''' Orientation does not matter: (3,7) matches an existing (7,3). A -1 node counts as existing,
    ''' so callers refuse it.
    ''' </summary>
    Private Function Barre_existante(ByVal Numero_noeud1 As Integer, ByVal Numero_noeud2 As Integer) As Boolean
        If Numero_noeud1 = -1 Or Numero_noeud2 = -1 Then
            Return True
        End If

        For i As Integer = 0 To Tableau_barre.Rows.Count - 1
            If CInt(Val(Tableau_barre.Rows(i).Cells(1).Value)) = Numero_noeud1 And _
            CInt(Val(Tableau_barre.Rows(i).Cells(2).Value)) = Numero_noeud2 Then

                Return True

            End If
            If CInt(Val(Tableau_barre.Rows(i).Cells(1).Value)) = Numero_noeud2 And _
            CInt(Val(Tableau_barre.Rows(i).Cells(2).Value)) = Numero_noeud1 Then
                Return True
            End If


        Next
        Return False

    End Function
    ''' <summary>
    ''' Moves both end nodes by the same vector, so the bar keeps its length and direction. Other
    ''' bars sharing those nodes move with them. Nothing moves when either end node is missing from
    ''' the grid. When both ends carry the same number, ElseIf records only the start, so nothing
    ''' moves then either.
    ''' </summary>
    Public Sub Deplace_Barre(ByVal Coord_X As Single, ByVal Coord_Y As Single, ByVal Coord_Z As Single, ByVal Numero_barre As Integer, ByVal IsVecteurDeTranslation As Boolean)
        Dim row_temp As DataGridViewRow
        Dim Noeud_debut As Integer = 0
        Dim Noeud_Fin As Integer = 0
        Dim Vect_test_debut, Vect_test_fin, MilieuBarre As Vector3
        Dim Index_Row_debut_trouver, Index_Row_fin_trouver, i As Integer

        encours_modif = True

        For i = 0 To Tableau_barre.Rows.Count - 1
            If CInt(Tableau_barre.Rows(i).Cells(0).Value) = Numero_barre Then
                ' J'ai trouvé la barre.
                Noeud_debut = CInt(Val(Tableau_barre.Rows(i).Cells(1).Value))
                Noeud_Fin = CInt(Val(Tableau_barre.Rows(i).Cells(2).Value))
                Exit For
            End If
        Next

        Index_Row_debut_trouver = -1
        Index_Row_fin_trouver = -1

        For i = 0 To Tableau_noeud.Rows.Count - 1
            row_temp = Tableau_noeud.Rows(i)
            If CInt(Val(row_temp.Cells(0).Value)) = Noeud_debut Then
                ' J'ai trouvé le noeud du commencement de la Barre.
                Index_Row_debut_trouver = i
                Vect_test_debut = New Vector3(Val(row_temp.Cells(1).Value), Val(row_temp.Cells(2).Value), Val(row_temp.Cells(3).Value))
            ElseIf CInt(Val(row_temp.Cells(0).Value)) = Noeud_Fin Then
                ' J'ai trouvé le noeud de la fin de la Barre.
                Index_Row_fin_trouver = i
                Vect_test_fin = New Vector3(Val(row_temp.Cells(1).Value), Val(row_temp.Cells(2).Value), Val(row_temp.Cells(3).Value))
            End If
            If Not Index_Row_debut_trouver = -1 And Not Index_Row_fin_trouver = -1 Then
                ' Tout est trouvé.
                Exit For
            End If

        Next

        If Index_Row_debut_trouver = -1 Or Index_Row_fin_trouver = -1 Then
            Exit Sub
        End If

        ' Je lance le déplacement des noeuds.
        ' 1 pixel = 1 mm
        Dim Vect_Product_translate As Vector3 = New Vector3(Coord_X, Coord_Y, Coord_Z)

        ' Absolute mode places the bar's midpoint on the given point. With ends (0,0,0) and
        ' (1000,0,0) and the point (2000,500,0), the midpoint is (500,0,0), the shift is
        ' (1500,500,0), and the new ends are (1500,500,0) and (2500,500,0).
        If Not IsVecteurDeTranslation Then
            ' Le déplacement est en coordonnées globale, J'enleve le milieu de la Barre pour que le point 
            ' de départ (soit le mileu soit la souris, soit la fin temporaire) soit parfaitement arrimée à la souris.

            MilieuBarre = Vect_test_debut + (Vect_test_fin - Vect_test_debut) * 0.5F
            Vect_Product_translate = Vect_Product_translate - MilieuBarre
        End If

        Vect_test_debut = Vect_test_debut + Vect_Product_translate
        Vect_test_fin = Vect_test_fin + Vect_Product_translate
        Tableau_noeud.Rows(Index_Row_debut_trouver).Cells(1).Value = Vect_test_debut.X
        Tableau_noeud.Rows(Index_Row_debut_trouver).Cells(2).Value = Vect_test_debut.Y
        Tableau_noeud.Rows(Index_Row_debut_trouver).Cells(3).Value = Vect_test_debut.Z
        Tableau_noeud.Rows(Index_Row_fin_trouver).Cells(1).Value = Vect_test_fin.X
        Tableau_noeud.Rows(Index_Row_fin_trouver).Cells(2).Value = Vect_test_fin.Y
        Tableau_noeud.Rows(Index_Row_fin_trouver).Cells(3).Value = Vect_test_fin.Z

        encours_modif = False

    End Sub

    Public Sub maj_liste_barres()
        ' Skipped during meshing, bulk edits and duplication. Clear would drop the selection the
        ' mesher is reading, and every cell change would otherwise rebuild the list. Only rows
        ' with a number and both nodes are listed.
        If encours_maillage Or encours_modif Or encours_duplication Then Exit Sub

        liste_barres.Items.Clear()
        For i As Integer = 0 To Tableau_barre.RowCount - 1
            If Not Tableau_barre(1, i).Value Is Nothing And Not Tableau_barre(2, i).Value Is Nothing And Not Tableau_barre(0, i).Value Is Nothing Then
                liste_barres.Items.Add(Tableau_barre(0, i).Value)
            End If
        Next

    End Sub

    ''' <summary>
    ''' Splits each selected bar into N equal segments, where N comes from TextBox1. N-1 nodes and
    ''' N-1 bars are added, and the original row keeps its number and becomes the last segment.
    ''' Profile, material and angle come from the original bar. Non-numeric text fails the Integer
    ''' conversion, and an empty box or N below 2 changes nothing.
    ''' </summary>
    Private Sub bouton_mailleur_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bouton_mailleur.Click
        Dim nb_barres_a_mailler As Integer
        Dim i, j, k, indice_barre, nombre_de_noeuds_internes As Integer
        Dim caracteristique_profil, caracteristique_liaisons, caracteristique_materiau As String
        Dim caracteristique_angle As Double
        Dim tableau_de_coupe() As structure_noeuds_coupes


        encours_maillage = True

        nb_barres_a_mailler = liste_barres.SelectedItems.Count

        If TextBox1.Text <> "" Then nombre_de_noeuds_internes = TextBox1.Text
        ' Below 2 segments there is nothing to split: the bars are left as they are.
        If nombre_de_noeuds_internes < 2 Then
            encours_maillage = False
            Exit Sub
        End If

        Dim nom_machine_t As Integer

        ' Sized once for every selected bar and reused. Index 1 is the start node, index N+1 the
        ' end node, indices 2 to N the inner points, and index 0 is never used.
        ReDim tableau_de_coupe(nombre_de_noeuds_internes + 1)


        'on lance une boucle jusqu'au nombre de barre à traiter
        For i = 1 To nb_barres_a_mailler

            indice_barre = 1
            'on recherche l'indice de la barre à traiter dans la configuration globale
            Do Until CInt(Tableau_barre(0, indice_barre - 1).Value) = CInt(liste_barres.SelectedItems(i - 1))
                indice_barre = indice_barre + 1
            Loop

            'on récupère les numéros des noeuds de cette barre
            tableau_de_coupe(1).numero = Tableau_barre(1, indice_barre - 1).Value
            tableau_de_coupe(nombre_de_noeuds_internes + 1).numero = Tableau_barre(2, indice_barre - 1).Value

            'on récupère les caractéristiques du tableau
            caracteristique_profil = Tableau_barre(3, indice_barre - 1).Value.ToString
            caracteristique_liaisons = Tableau_barre(4, indice_barre - 1).Value.ToString
            caracteristique_materiau = Tableau_barre(5, indice_barre - 1).Value.ToString
            caracteristique_angle = Tableau_barre(6, indice_barre - 1).Value

            'on récupère les coordonnées des 2 noeuds
            j = 1
            Do Until CInt(Tableau_noeud(0, j - 1).Value) = tableau_de_coupe(1).numero
                j = j + 1
            Loop

            tableau_de_coupe(1).coordX = Tableau_noeud(1, j - 1).Value
            tableau_de_coupe(1).coordY = Tableau_noeud(2, j - 1).Value
            tableau_de_coupe(1).coordZ = Tableau_noeud(3, j - 1).Value

            j = 1

            Do Until CInt(Tableau_noeud(0, j - 1).Value) = tableau_de_coupe(nombre_de_noeuds_internes + 1).numero
                j = j + 1
            Loop

            tableau_de_coupe(nombre_de_noeuds_internes + 1).coordX = Tableau_noeud(1, j - 1).Value
            tableau_de_coupe(nombre_de_noeuds_internes + 1).coordY = Tableau_noeud(2, j - 1).Value
            tableau_de_coupe(nombre_de_noeuds_internes + 1).coordZ = Tableau_noeud(3, j - 1).Value

            For j = 2 To nombre_de_noeuds_internes

                ' Point j sits at fraction (j-1)/N along the bar. With N=4 and X running from 0 to
                ' 1000, points 2, 3 and 4 land at 250, 500 and 750.
                tableau_de_coupe(j).coordX = tableau_de_coupe(1).coordX + (j - 1) * (tableau_de_coupe(nombre_de_noeuds_internes + 1).coordX - tableau_de_coupe(1).coordX) / nombre_de_noeuds_internes
                tableau_de_coupe(j).coordY = tableau_de_coupe(1).coordY + (j - 1) * (tableau_de_coupe(nombre_de_noeuds_internes + 1).coordY - tableau_de_coupe(1).coordY) / nombre_de_noeuds_internes
                tableau_de_coupe(j).coordZ = tableau_de_coupe(1).coordZ + (j - 1) * (tableau_de_coupe(nombre_de_noeuds_internes + 1).coordZ - tableau_de_coupe(1).coordZ) / nombre_de_noeuds_internes

                'on crée un noeud
                Tableau_noeud.Rows.Add()
                ' The number is the previous row's number plus one, so the grid's last row must
                ' carry the highest number.
                Tableau_noeud(0, Tableau_noeud.RowCount - 1).Value = CInt(Tableau_noeud(0, Tableau_noeud.RowCount - 2).Value) + 1
                Tableau_noeud(4, Tableau_noeud.RowCount - 1).Value = "Libre"

                k = Tableau_noeud.RowCount - 1

                ' Walks back to the last row with any coordinate and fills the row right after it.
                ' That can be an earlier blank row rather than the one just added, and the point
                ' then takes that row's number.
                Do Until k < 0 Or Tableau_noeud(1, k).Value IsNot Nothing Or Tableau_noeud(2, k).Value IsNot Nothing Or Tableau_noeud(3, k).Value IsNot Nothing
                    k = k - 1
                Loop

                tableau_de_coupe(j).numero = Tableau_noeud(0, k + 1).Value

                Tableau_noeud(1, k + 1).Value = tableau_de_coupe(j).coordX
                Tableau_noeud(2, k + 1).Value = tableau_de_coupe(j).coordY
                Tableau_noeud(3, k + 1).Value = tableau_de_coupe(j).coordZ
                Tableau_noeud(4, k + 1).Value = "Libre"

                'on crée une barre
                Tableau_barre.Rows.Add()
                Tableau_barre(0, Tableau_barre.RowCount - 1).Value = CInt(Tableau_barre(0, Tableau_barre.RowCount - 2).Value) + 1
                Tableau_barre(3, Tableau_barre.RowCount - 1).Value = Profilé.Items(0)
                Tableau_barre(4, Tableau_barre.RowCount - 1).Value = Liaisons.Items(0)
                Tableau_barre(5, Tableau_barre.RowCount - 1).Value = Matériau.Items(0)
                Tableau_barre(6, Tableau_barre.RowCount - 1).Value = "0"

                k = Tableau_barre.RowCount - 1
                ' Same rule for bars: the segment goes into the row after the last one holding
                ' either node.
                Do Until k < 0 Or Tableau_barre(1, k).Value IsNot Nothing Or Tableau_barre(2, k).Value IsNot Nothing
                    k = k - 1
                Loop

                ' Segment j joins point j-1 to point j. Inner segments are set to Enc-Enc.
                Tableau_barre(1, k + 1).Value = tableau_de_coupe(j - 1).numero
                Tableau_barre(2, k + 1).Value = tableau_de_coupe(j).numero
                Tableau_barre(3, k + 1).Value = caracteristique_profil
                Tableau_barre(4, k + 1).Value = "Enc-Enc"
                Tableau_barre(5, k + 1).Value = caracteristique_materiau
                Tableau_barre(6, k + 1).Value = caracteristique_angle

                If activation_code <> "aucun" Then Tableau_barre(8, Tableau_barre.RowCount - 1).Value = 2 'on déclare les noeuds rajoutés comme étant des noeuds d'ancrage

                'si barre arti-arti
                If j = 2 Then
                    ' The first segment keeps a pin at the original start node when the bar was
                    ' Art-Art or Art-Enc.
                    If caracteristique_liaisons = "Art-Art" Or caracteristique_liaisons = "Art-Enc" Then
                        Tableau_barre(4, k + 1).Value = "Art-Enc"
                    End If
                End If

            Next

            ' The original bar now runs from the last inner point to the end node. In the example
            ' above it spans 750 to 1000.
            Tableau_barre(1, indice_barre - 1).Value = tableau_de_coupe(nombre_de_noeuds_internes).numero

            ' For Art-Art the ends are swapped so the original end node becomes Noeud 1, and
            ' Art-Enc then puts the pin on it. Enc-Art keeps its pin at the end node; every other
            ' liaison leaves this last segment Enc-Enc.
            If caracteristique_liaisons = "Art-Art" Then

                nom_machine_t = Tableau_barre(1, indice_barre - 1).Value
                Tableau_barre(1, indice_barre - 1).Value = Tableau_barre(2, indice_barre - 1).Value
                Tableau_barre(2, indice_barre - 1).Value = nom_machine_t

                Tableau_barre(4, indice_barre - 1).Value = "Art-Enc"
            ElseIf caracteristique_liaisons <> "Enc-Art" Then
                Tableau_barre(4, indice_barre - 1).Value = "Enc-Enc"
            End If



        Next

        ' The flag must be cleared before the rebuild, or maj_liste_barres would return at once.
        encours_maillage = False
        maj_liste_barres()

    End Sub

    Private Sub Ajout_ligne_chargement_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Ajout_ligne_chargement.Click
        Tableau_charge.Rows.Add()
        If Tableau_charge.RowCount > 1 Then
            Tableau_charge(0, Tableau_charge.RowCount - 1).Value = CInt(Tableau_charge(0, Tableau_charge.RowCount - 2).Value) + 1
        Else
            Tableau_charge(0, Tableau_charge.RowCount - 1).Value = 1
        End If
        Tableau_charge(2, Tableau_charge.RowCount - 1).Value = "Nodal"
        If activation_code = "CODETI" Then Tableau_charge(10, Tableau_charge.RowCount - 1).Value = "normal"
        If activation_code = "RCC-M" Then Tableau_charge(10, Tableau_charge.RowCount - 1).Value = "0AB"
    End Sub

    Private Sub Tableau_charge_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Tableau_charge.CellValueChanged
        changement_donnees = True 'permet d'avoir un indice de changement de données si l'utilisateur souhaite sauvegarder
        changement_donnees_graphique = True 'permet de redessiner automatiquement le graphique à chaque changement de données
    End Sub


    Private Sub Tableau_charge_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Tableau_charge.CellContentClick
        Graphique.Arreter_Boucle()
        suppression_ligne(Tableau_charge)
        changement_donnees = True 'permet d'avoir un indice de changement de données si l'utilisateur souhaite sauvegarder
        changement_donnees_graphique = True 'permet de redessiner automatiquement le graphique à chaque changement de données
        Graphique.Lancer_Boucle()
    End Sub

    ''' <summary>
    ''' Reconfigures the current row for its load type whenever the current cell moves. Headers
    ''' belong to the whole column, so they describe only the current row. Changing the type takes
    ''' effect only once the current cell changes.
    ''' </summary>
    Private Sub Tableau_charge_CurrentCellChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tableau_charge.CurrentCellChanged
        Dim i As Integer
        Dim char_type As String

        'si la cellule active est vide elle ne provoque aucune réaction
        If Tableau_charge.CurrentCellAddress.Y >= 0 Then
            ' Y is -1 when no cell is current. Column 2 must hold a type, since ToString on an
            ' empty cell throws; new rows default to "Nodal".
            char_type = Tableau_charge(2, Tableau_charge.CurrentCellAddress.Y).Value.ToString

            'si la nouvelle cellule active est de type accélération
            If char_type = "Accélération" Or char_type = "Linéique" Or char_type = "Linéique local" Then
                'on autorise la saisie des cellules colonnes 3 à 6
                For i = 3 To 6
                    Tableau_charge(i, Tableau_charge.CurrentCellAddress.Y).ReadOnly = False
                    Tableau_charge(i, Tableau_charge.CurrentCellAddress.Y).Style.BackColor = Color.White
                Next

                'on défini le libellé des cellules
                Tableau_charge.Columns(3).HeaderText = "Barre"
                If char_type = "Accélération" Then
                    Tableau_charge.Columns(4).HeaderText = "X (g)"
                    Tableau_charge.Columns(5).HeaderText = "Y (g)"
                    Tableau_charge.Columns(6).HeaderText = "Z (g)"
                End If
                If char_type = "Linéique" Then
                    Tableau_charge.Columns(4).HeaderText = "PX (N/mm)"
                    Tableau_charge.Columns(5).HeaderText = "PY (N/mm)"
                    Tableau_charge.Columns(6).HeaderText = "PZ (N/mm)"
                End If
                If char_type = "Linéique local" Then
                    Tableau_charge.Columns(4).HeaderText = "PU (N/mm)"
                    Tableau_charge.Columns(5).HeaderText = "PV (N/mm)"
                    Tableau_charge.Columns(6).HeaderText = "PW (N/mm)"
                End If
                Tableau_charge.Columns(7).HeaderText = ""
                Tableau_charge.Columns(8).HeaderText = ""
                Tableau_charge.Columns(9).HeaderText = ""

                'l'interdiction d'accès, le marquage gris et le vidage des cellules colonnes 7 à 9
                For i = 7 To 9
                    Tableau_charge(i, Tableau_charge.CurrentCellAddress.Y).ReadOnly = True
                    Tableau_charge(i, Tableau_charge.CurrentCellAddress.Y).Style.BackColor = Color.Silver
                    ' Disabled cells are emptied every time the row becomes current, so values
                    ' typed before switching to this type are lost.
                    Tableau_charge(i, Tableau_charge.CurrentCellAddress.Y).Value = ""
                Next

            End If

            'si la nouvelle cellule active est dilatation thermique
            If char_type = "Dilatation thermique" Then

                'on autorise la saisie des cellules colonnes 3, 4 
                For i = 3 To 4
                    Tableau_charge(i, Tableau_charge.CurrentCellAddress.Y).ReadOnly = False
                    Tableau_charge(i, Tableau_charge.CurrentCellAddress.Y).Style.BackColor = Color.White
                Next

                'on défini le libellé des cellules
                Tableau_charge.Columns(3).HeaderText = "Barre"
                Tableau_charge.Columns(4).HeaderText = "α (mm/m)"
                Tableau_charge.Columns(5).HeaderText = ""
                Tableau_charge.Columns(6).HeaderText = ""
                Tableau_charge.Columns(7).HeaderText = ""
                Tableau_charge.Columns(8).HeaderText = ""
                Tableau_charge.Columns(9).HeaderText = ""

                'l'interdiction d'accès, le marquage gris et le vidage des cellules colonnes 5 à 9
                For i = 5 To 9
                    Tableau_charge(i, Tableau_charge.CurrentCellAddress.Y).ReadOnly = True
                    Tableau_charge(i, Tableau_charge.CurrentCellAddress.Y).Style.BackColor = Color.Silver
                    Tableau_charge(i, Tableau_charge.CurrentCellAddress.Y).Value = ""
                Next

            End If

            'si la nouvelle cellule active est de type nodal
            If char_type = "Nodal" Then

                'on autorise la saisie des cellules colonnes 3 à 9 
                For i = 3 To 9
                    Tableau_charge(i, Tableau_charge.CurrentCellAddress.Y).ReadOnly = False
                    Tableau_charge(i, Tableau_charge.CurrentCellAddress.Y).Style.BackColor = Color.White
                Next

                'on défini le libellé des cellules
                Tableau_charge.Columns(3).HeaderText = "Noeud"
                Tableau_charge.Columns(4).HeaderText = "FX (N)"
                Tableau_charge.Columns(5).HeaderText = "FY (N)"
                Tableau_charge.Columns(6).HeaderText = "FZ (N)"
                Tableau_charge.Columns(7).HeaderText = "MX (N.m)"
                Tableau_charge.Columns(8).HeaderText = "MY (N.m)"
                Tableau_charge.Columns(9).HeaderText = "MZ (N.m)"

            End If

        End If

    End Sub

    Private Sub Rajout_colonnes_combi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Rajout_colonnes_combi.Click
        rajout_colonnes()
    End Sub
    ''' <summary>
    ''' Adds one case/coefficient pair to the combinations. The layout is number, name, the pairs,
    ''' then the code category column under a code, then the deletion column last. The trailing
    ''' columns are removed first so that the new pair lands after the existing pairs.
    ''' </summary>
    Public Sub rajout_colonnes()
        'tableau à rajouter une fois que l'on a un code perso
        Dim i As Integer
        Dim col_coef As DataGridViewComboBoxColumn
        Dim col_suppression As DataGridViewButtonColumn
        Dim index_cas_couple As Integer

        changement_donnees = True 'permet d'avoir un indice de changement de données si l'utilisateur souhaite sauvegarder
        changement_donnees_graphique = True 'permet de redessiner automatiquement le graphique à chaque changement de données

        'remove le bouton suppression pour le replacer en toute fin
        Tableau_combi.Columns.Remove(Tableau_combi.Columns(Tableau_combi.ColumnCount - 1))
        If activation_code <> "aucun" Then
            Tableau_combi.Columns.Remove(Tableau_combi.Columns(Tableau_combi.ColumnCount - 1))
        End If

        ' After the removals only number, name and pairs remain. With one pair there are 4
        ' columns, so (4-2)/2+1 = 2, which names the new columns Cas2 and Coef2.
        index_cas_couple = (Tableau_combi.ColumnCount - 2) / 2 + 1
        Tableau_combi.Columns.Add("Cas" & index_cas_couple, "Cas")
        Tableau_combi.Columns.Add("Coef" & index_cas_couple, "Coef")

        Dim indice_max_coef As Integer

        'déclaration de la catégorie normal par défaut en fonction du code particulier
        If activation_code <> "aucun" Then

            col_coef = New DataGridViewComboBoxColumn
            With col_coef
                .Resizable = DataGridViewTriState.False
                .SortMode = DataGridViewColumnSortMode.NotSortable
                .AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
            End With

            If activation_code = "CODETI" Then
                col_coef.Items.Add("normal")
                col_coef.Items.Add("exceptionnel")
                col_coef.HeaderText = "CODETI"
            End If

            If activation_code = "RCC-M" Then
                col_coef.Items.Add("0AB")
                col_coef.Items.Add("C")
                col_coef.Items.Add("D")
                col_coef.HeaderText = "RCC-M"

            End If

            ' The recreated code column starts empty, and the loop below sets every row back to
            ' the default category, so categories chosen before are lost.
            Tableau_combi.Columns.Add(col_coef)

        End If

        col_suppression = New DataGridViewButtonColumn

        With col_suppression
            .Resizable = DataGridViewTriState.False
            .SortMode = DataGridViewColumnSortMode.NotSortable
            .AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
            .UseColumnTextForButtonValue = True
            .Text = "Suppression"
        End With

        Tableau_combi.Columns.Add(col_suppression)
        ' indice_max_coef is the distance from the end to the new Coef column: the deletion
        ' column, plus the code column under a code. Without a code and with two pairs there are 7
        ' columns, and 7-2 = 5 is Coef2.
        If activation_code <> "aucun" Then
            indice_max_coef = 3
        End If

        If activation_code = "aucun" Then
            indice_max_coef = 2
        End If

        For i = 1 To 2
            ' i=1 is the new Coef column and i=2 the new Cas column. They get the same
            ' non-sortable, auto-size settings as the designer pair.
            With Tableau_combi.Columns(Tableau_combi.ColumnCount - indice_max_coef - i + 1)
                .Resizable = DataGridViewTriState.False
                .SortMode = DataGridViewColumnSortMode.NotSortable
                .AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
            End With
        Next

        For i = 1 To Tableau_combi.RowCount
            Tableau_combi(Tableau_combi.ColumnCount - indice_max_coef, i - 1).Value = "1"

            If activation_code = "CODETI" Then Tableau_combi(Tableau_combi.ColumnCount - 2, i - 1).Value = "normal"
            If activation_code = "RCC-M" Then Tableau_combi(Tableau_combi.ColumnCount - 2, i - 1).Value = "0AB"

        Next

    End Sub

    Private Sub Suppression_colonnes_combi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Suppression_colonnes_combi.Click
        Dim indice_max_coef As Integer

        If activation_code <> "aucun" Then
            indice_max_coef = 3
        End If

        If activation_code = "aucun" Then
            indice_max_coef = 2
        End If

        ' The first Remove takes the last Coef column. The last Cas column then shifts into the
        ' same index, so the second Remove takes it. Without a code and with 7 columns, index 5 is
        ' removed twice: Coef2, then Cas2.
        Tableau_combi.Columns.Remove(Tableau_combi.Columns(Tableau_combi.ColumnCount - indice_max_coef))
        Tableau_combi.Columns.Remove(Tableau_combi.Columns(Tableau_combi.ColumnCount - indice_max_coef))

        changement_donnees = True 'permet d'avoir un indice de changement de données si l'utilisateur souhaite sauvegarder
        changement_donnees_graphique = True 'permet de redessiner automatiquement le graphique à chaque changement de données

    End Sub

    Private Sub Ajout_ligne_combi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Ajout_ligne_combi.Click
        Dim i As Integer

        Tableau_combi.Rows.Add()

        ' Coefficient columns sit at odd indices 3, 5 and so on, and each starts at 1.
        For i = 3 To Tableau_combi.ColumnCount - 1 Step 2
            Tableau_combi(i, Tableau_combi.RowCount - 1).Value = "1"
        Next

        If activation_code = "CODETI" Then Tableau_combi(Tableau_combi.ColumnCount - 2, Tableau_combi.RowCount - 1).Value = "normal"
        If activation_code = "RCC-M" Then Tableau_combi(Tableau_combi.ColumnCount - 2, Tableau_combi.RowCount - 1).Value = "0AB"
    End Sub

    Private Sub Tableau_combi_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Tableau_combi.CellContentClick
        Graphique.Arreter_Boucle()
        suppression_ligne(Tableau_combi)
        changement_donnees = True 'permet d'avoir un indice de changement de données si l'utilisateur souhaite sauvegarder
        changement_donnees_graphique = True 'permet de redessiner automatiquement le graphique à chaque changement de données
        Graphique.Lancer_Boucle()
    End Sub

    Private Sub Tableau_combi_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Tableau_combi.CellValueChanged
        changement_donnees = True 'permet d'avoir un indice de changement de données si l'utilisateur souhaite sauvegarder
        changement_donnees_graphique = True 'permet de redessiner automatiquement le graphique à chaque changement de données
    End Sub

    ''' <summary>
    ''' Acts only when the current cell is in the last column, the deletion button, so content
    ''' clicks elsewhere do nothing. It reads CurrentCellAddress, not the clicked cell.
    ''' </summary>
    Private Sub suppression_ligne(ByVal tableau As DataGridView)
        Dim result_suppression As DialogResult


        'si l'utilisation du bouton est correcte (= en colonne bouton)
        If tableau.CurrentCellAddress.X = tableau.ColumnCount - 1 Then

            result_suppression = MsgBox("Etes-vous certain de vouloir supprimer cette ligne ?", MsgBoxStyle.OkCancel, "Confirmation de suppression")

            If result_suppression = DialogResult.OK Then
                tableau.Rows.Remove(tableau.Rows(tableau.CurrentCellAddress.Y))

            End If
        End If
    End Sub

    Private Sub Lancement_calculs_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Lancement_calculs.Click
        'on execute la procédure de calcul
        Graphique.Arreter_Boucle()

        ' Disabled while computing so that a second click cannot start another run. Globals are
        ' reset after a first read of the grids, which are then read again.
        Lancement_calculs.Enabled = False

        ' Read once before the reset, as qualif does, so that the plate and connection details
        ' entered since the last read are the ones saved and read back below.
        noeuds_récupération(Tableau_noeud)
        barres_récupération(Tableau_barre)
        remise_a_zero_variables()

        Accueil.ProgressBar_Calcul.Visible = True
        Accueil.Label_info_calcul.Visible = True
        Accueil.Label_info_calcul.Text = "Récupération des informations..."
        noeuds_récupération(Tableau_noeud)
        barres_récupération(Tableau_barre)
        charges_récupération(Tableau_charge)
        combis_récupération(Tableau_combi)

        Accueil.Label_info_calcul.Text = "Contrôle des informations..."
        controle_données(Tableau_noeud, Tableau_barre, Tableau_charge, Tableau_combi)

        ' Read before resolution, which runs only when controle_données has set
        ' indicatif_controle_données.
        analyse_modale = CheckBox1.Checked
        If indicatif_controle_données = True Then
            resolution()
        End If
        Lancement_calculs.Enabled = True
        Graphique.Lancer_Boucle()

    End Sub

    ''' <summary>
    ''' The global arrays are indexed from 1. An empty model still keeps one row per grid.
    ''' Coordinates are stored as "0.0" strings, so 1234.56 shows as "1234.6".
    ''' </summary>
    Private Sub remplissage()
        Dim i, j, nb_cas As Integer

        'on remplit le tableau avec les données du tableau nodal récupéré par l'initialisation.
        Tableau_noeud.RowCount = IIf(nombre_noeuds = 0, 1, nombre_noeuds)
        For i = 1 To nombre_noeuds
            Tableau_noeud(0, i - 1).Value = données_noeuds(i).Numero
            Tableau_noeud(1, i - 1).Value = Format(données_noeuds(i).CoordX, "0.0")
            Tableau_noeud(2, i - 1).Value = Format(données_noeuds(i).CoordY, "0.0")
            Tableau_noeud(3, i - 1).Value = Format(données_noeuds(i).CoordZ, "0.0")
            Tableau_noeud(4, i - 1).Value = données_noeuds(i).Appui
        Next

        Tableau_barre.RowCount = IIf(nombre_barres = 0, 1, nombre_barres)
        For i = 1 To nombre_barres
            Tableau_barre(0, i - 1).Value = données_barres(i).Numero
            Tableau_barre(1, i - 1).Value = données_barres(i).Noeud1
            Tableau_barre(2, i - 1).Value = données_barres(i).Noeud2
            Tableau_barre(3, i - 1).Value = données_barres(i).Profilé
            Tableau_barre(4, i - 1).Value = données_barres(i).Liaisons
            Tableau_barre(5, i - 1).Value = données_barres(i).Matériau
            Tableau_barre(6, i - 1).Value = données_barres(i).Angle

            If activation_code <> "aucun" Then
                Tableau_barre(8, i - 1).Value = données_barres(i).coef_flamb
                Tableau_barre(9, i - 1).Value = Format(données_barres(i).long_flamb, "0")
            End If
        Next

        Tableau_charge.RowCount = IIf(nombre_charges = 0, 1, nombre_charges)
        For i = 1 To nombre_charges
            Tableau_charge(0, i - 1).Value = données_charges(i).Numero
            Tableau_charge(1, i - 1).Value = données_charges(i).Nom
            Tableau_charge(2, i - 1).Value = données_charges(i).Type
            Tableau_charge(3, i - 1).Value = données_charges(i).Localisation
            Tableau_charge(4, i - 1).Value = données_charges(i).FX

            ' Thermal loads use only columns 3 and 4, as in Tableau_charge_CurrentCellChanged.
            If données_charges(i).Type = "Dilatation thermique" Then
                Tableau_charge(5, i - 1).Value = ""
                Tableau_charge(6, i - 1).Value = ""

                Tableau_charge(5, i - 1).ReadOnly = True
                Tableau_charge(6, i - 1).ReadOnly = True

                Tableau_charge(5, i - 1).Style.BackColor = Color.Silver
                Tableau_charge(6, i - 1).Style.BackColor = Color.Silver
            Else
                Tableau_charge(5, i - 1).Value = données_charges(i).FY
                Tableau_charge(6, i - 1).Value = données_charges(i).FZ
            End If

            If données_charges(i).Type = "Nodal" Then
                Tableau_charge(7, i - 1).Value = données_charges(i).MX
                Tableau_charge(8, i - 1).Value = données_charges(i).MY
                Tableau_charge(9, i - 1).Value = données_charges(i).MZ

            Else

                For j = 7 To 9
                    Tableau_charge(j, i - 1).Value = ""

                    Tableau_charge(j, i - 1).ReadOnly = True
                    Tableau_charge(j, i - 1).Style.BackColor = Color.Silver
                Next
            End If

            If activation_code <> "aucun" Then
                Tableau_charge(10, i - 1).Value = données_charges(i).niveau
            End If


        Next

        If activation_code <> "aucun" Then
            ' This is how many pairs rajout_colonnes adds to the one built by the designer. With 8
            ' columns and no code, (8-4)/2 = 2; with a code, 9 columns give (9-5)/2 = 2.
            nb_cas = (nombre_colonnes_dans_combis - 5) / 2
        End If

        If activation_code = "aucun" Then
            nb_cas = (nombre_colonnes_dans_combis - 4) / 2
        End If

        For i = 1 To nb_cas
            rajout_colonnes()
        Next

        ' Rows are sized once the columns exist. The loop writes the first
        ' nombre_colonnes_dans_combis columns in order, so the stored order must match the layout
        ' built above.
        Tableau_combi.RowCount = IIf(nombre_combis = 0, 1, nombre_combis)


        For i = 1 To nombre_combis
            For j = 1 To nombre_colonnes_dans_combis
                Tableau_combi(j - 1, i - 1).Value = données_combis(i, j)
            Next
        Next
    End Sub
    Private Sub Vue_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Vue.Click
        Accueil.afficher_formulaire_graphique()
    End Sub
    ''' <summary>
    ''' Column 9 holds the straight distance between the end nodes as a whole-mm string, so (0,0,0)
    ''' to (3000,4000,0) gives "5000". Rows lacking a node are skipped. A node number missing from
    ''' the node grid makes the lookup run past the last row and throw.
    ''' </summary>
    Private Sub calcul_longueur_flambement()
        Dim i, k As Integer
        Dim X1, X2, Y1, Y2, Z1, Z2 As Double
        Dim Noeud1, Noeud2 As Integer

        For i = 1 To Tableau_barre.RowCount
            If Not Tableau_barre(1, i - 1).Value Is Nothing And Not Tableau_barre(2, i - 1).Value Is Nothing Then

                Noeud1 = Tableau_barre(1, i - 1).Value
                Noeud2 = Tableau_barre(2, i - 1).Value

                k = 1
                'on recherche dans le tableau des noeuds les coordonnées en X, Y et Z de la barre en cours
                Do Until CInt(Tableau_noeud(0, k - 1).Value) = Noeud1
                    k = k + 1
                Loop

                ' The implicit conversion reads Nothing as 0 and throws on non-numeric text.
                X1 = Tableau_noeud(1, k - 1).Value
                Y1 = Tableau_noeud(2, k - 1).Value
                Z1 = Tableau_noeud(3, k - 1).Value

                k = 1
                Do Until CInt(Tableau_noeud(0, k - 1).Value) = Noeud2
                    k = k + 1
                Loop

                X2 = Tableau_noeud(1, k - 1).Value
                Y2 = Tableau_noeud(2, k - 1).Value
                Z2 = Tableau_noeud(3, k - 1).Value

                ' Written only when it differs: each write raises CellValueChanged, which calls this again.
                Dim longueur As String = Format(Sqrt((X2 - X1) ^ 2 + (Y2 - Y1) ^ 2 + (Z2 - Z1) ^ 2), "0")
                If CStr(Tableau_barre(9, i - 1).Value) <> longueur Then Tableau_barre(9, i - 1).Value = longueur 'MAJ de la longueur de la barre de flambement

            End If
        Next

    End Sub

    Private Sub liste_barres_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles liste_barres.SelectedIndexChanged
        Dim numero_barre As Integer

        numero_barre = Val(liste_barres.Text)
        Graphique.Selectionne_barre = numero_barre

    End Sub
    ''' <summary>
    ''' Type 0 selects a node, 1 a bar, and other types are ignored. Setting CurrentCell raises the
    ''' grid's cell events, including Tableau_barre_CellEnter.
    ''' </summary>
    Public WriteOnly Property Selectionne_IndexTableau(ByVal type As Byte) As Integer
        Set(ByVal value As Integer)
            ' Si value = -1 alors on ne fait rien car c'est une erreur
            If value = -1 Then Exit Property

            If type = 0 Then
                ' Pour le Noeud
                Dim Num_noeud As Integer
                ' Je recherche le noeud avec cette valeur.
                For i As Integer = 0 To Tableau_noeud.Rows.Count - 1
                    Num_noeud = CInt(Val(Tableau_noeud.Rows(i).Cells(0).Value))
                    If Num_noeud = value Then
                        Tableau_noeud.CurrentCell = Tableau_noeud.Rows(i).Cells(0)
                        Exit For
                    End If
                Next i
            ElseIf type = 1 Then
                ' Pour la barre
                Dim Num_barre As Integer
                ' Je recherche la barre avec cette valeur.
                For i As Integer = 0 To Tableau_barre.Rows.Count - 1
                    Num_barre = CInt(Val(Tableau_barre.Rows(i).Cells(0).Value))
                    If Num_barre = value Then
                        Tableau_barre.CurrentCell = Tableau_barre.Rows(i).Cells(0)
                        Exit For
                    End If
                Next i
            End If
        End Set
    End Property

    Private Sub Données_définition_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        Panel_bouton_droite.Left = Me.Width - Panel_bouton_droite.Width - 16 ' resize pour conserver les boutons vers la droite de la fenêtre
    End Sub

    ''' <summary>
    ''' Copies a bar by a relative offset. Two new nodes take the supports of the source ends, and a
    ''' bar between them takes the source's profile, liaisons, material and angle. The new nodes are
    ''' not merged with nodes already at that spot; Nettoyer does that.
    ''' </summary>
    Public Function Dupliquer_Barre(ByVal Coord_X As Single, ByVal Coord_Y As Single, ByVal Coord_Z As Single, ByVal Source_Barre As Integer) As Integer

        Dim row_temp As DataGridViewRow
        Dim Noeud_debut As Integer = 0
        Dim Noeud_Fin As Integer = 0
        Dim Vect_test_debut, Vect_test_fin As Vector3
        Dim Index_Row_debut_trouver, Index_Row_fin_trouver, i As Integer
        Dim Num_noeud_debut, Num_noeud_fin As Integer
        Dim Nouvelle_Barre, Index_Barre_Source, Index_Nouvelle_Barre As Integer
        Dim Etat_noeud_debut, Etat_noeud_fin As String

        encours_duplication = True

        For i = 0 To Tableau_barre.Rows.Count - 1
            If CInt(Tableau_barre.Rows(i).Cells(0).Value) = Source_Barre Then
                ' J'ai trouvé la barre.
                Index_Barre_Source = i
                Noeud_debut = CInt(Val(Tableau_barre.Rows(i).Cells(1).Value))
                Noeud_Fin = CInt(Val(Tableau_barre.Rows(i).Cells(2).Value))
                Exit For
            End If
        Next

        Etat_noeud_debut = "Libre"
        Etat_noeud_fin = "Libre"

        Index_Row_debut_trouver = -1
        Index_Row_fin_trouver = -1

        For i = 0 To Tableau_noeud.Rows.Count - 1
            row_temp = Tableau_noeud.Rows(i)
            If CInt(Val(row_temp.Cells(0).Value)) = Noeud_debut Then
                ' J'ai trouvé le noeud du commencement de la Barre.
                Index_Row_debut_trouver = i
                Vect_test_debut = New Vector3(Val(row_temp.Cells(1).Value), Val(row_temp.Cells(2).Value), Val(row_temp.Cells(3).Value))
                Etat_noeud_debut = row_temp.Cells(4).Value
            ElseIf CInt(Val(row_temp.Cells(0).Value)) = Noeud_Fin Then
                ' J'ai trouvé le noeud de la fin de la Barre.
                Index_Row_fin_trouver = i
                Vect_test_fin = New Vector3(Val(row_temp.Cells(1).Value), Val(row_temp.Cells(2).Value), Val(row_temp.Cells(3).Value))
                Etat_noeud_fin = row_temp.Cells(4).Value
            End If
            If Not Index_Row_debut_trouver = -1 And Not Index_Row_fin_trouver = -1 Then
                ' Tout est trouvé.
                Exit For
            End If

        Next

        If Index_Row_debut_trouver = -1 Or Index_Row_fin_trouver = -1 Then
            Exit Function
        End If

        ' Je lance le déplacement des noeuds.
        ' 1 pixel = 1 mm


        Dim Vect_Product_translate As Vector3 = New Vector3(Coord_X, Coord_Y, Coord_Z)

        Vect_test_debut = Vect_test_debut + Vect_Product_translate
        Vect_test_fin = Vect_test_fin + Vect_Product_translate

        Num_noeud_debut = Ajout_Noeud(Vect_test_debut.X, Vect_test_debut.Y, Vect_test_debut.Z, Etat_noeud_debut)
        Num_noeud_fin = Ajout_Noeud(Vect_test_fin.X, Vect_test_fin.Y, Vect_test_fin.Z, Etat_noeud_fin)

        ' Ajout_Barre returns the row index ByRef, and the copy below uses it.
        Nouvelle_Barre = Ajout_Barre(Num_noeud_debut, Num_noeud_fin, Index_Nouvelle_Barre)

        ' Ici on recopie les variables de l'ancienne barre pour la nouvelle.
        Tableau_barre(3, Index_Nouvelle_Barre).Value = Tableau_barre(3, Index_Barre_Source).Value
        Tableau_barre(4, Index_Nouvelle_Barre).Value = Tableau_barre(4, Index_Barre_Source).Value
        Tableau_barre(5, Index_Nouvelle_Barre).Value = Tableau_barre(5, Index_Barre_Source).Value
        Tableau_barre(6, Index_Nouvelle_Barre).Value = Tableau_barre(6, Index_Barre_Source).Value

        encours_duplication = False
        maj_liste_barres()

    End Function

    Public Sub Nettoyer()
        Dim Total_Noeuds_Fusionner, Total_Noeuds_supprimer As Integer

        ' Two passes are needed when three or more nodes coincide. Take nodes A, B, C at one
        ' point, each used by one bar. The first pass moves A's bar to B, then finds nothing left
        ' on A to move to C, and A is deleted. In the second pass B is the first match, so B's two
        ' bars move to C and B is deleted. The counts add up over both passes.
        Fusion_Noeuds_Egaux(Total_Noeuds_Fusionner)
        Supprimer_Noeud_inutilisé(Total_Noeuds_supprimer)

        ' Des fois qu'il y a des noeuds qui étaient situé à cet endroit là car il y avait aussi des conflits ailleurs.
        Fusion_Noeuds_Egaux(Total_Noeuds_Fusionner)
        Supprimer_Noeud_inutilisé(Total_Noeuds_supprimer)


        MsgBox("Noeuds Supprimés: " & Total_Noeuds_supprimer & vbNewLine & _
               "Noeuds Fusionnés: " & Total_Noeuds_Fusionner)

        changement_donnees = True 'permet d'avoir un indice de changement de données si l'utilisateur souhaite sauvegarder
        changement_donnees_graphique = True
    End Sub

    ''' <summary>
    ''' Bottom-up. Rows no bar refers to are removed without confirmation, including blank
    ''' pre-created rows.
    ''' </summary>
    Private Sub Supprimer_Noeud_inutilisé(ByRef Total_Noeuds_Supprimer As Integer)
        ' Parcour des noeuds pour ceux non utilisés.
        Dim Num_noeud As Integer

        For i As Integer = Tableau_noeud.Rows.Count - 1 To 0 Step -1
            Num_noeud = CInt(Val(Tableau_noeud.Rows(i).Cells(0).Value))
            If Noeuds_Utilisé(Num_noeud) = False Then
                Supprimer_Noeud(Num_noeud, False)
                Total_Noeuds_Supprimer += 1
            End If
        Next
    End Sub
    ''' <summary>
    ''' An empty bar cell reads as 0 through Val.
    ''' </summary>
    Private Function Noeuds_Utilisé(ByVal Noeud As Integer) As Boolean
        Dim noeud1, noeud2 As Integer

        ' Je regarde si un noeud est utiliser dans une autre barre
        For i As Integer = 0 To Tableau_barre.Rows.Count - 1
            noeud1 = CInt(Val(Tableau_barre.Rows(i).Cells(1).Value))
            noeud2 = CInt(Val(Tableau_barre.Rows(i).Cells(2).Value))

            If (noeud1 = Noeud) Or (noeud2 = Noeud) Then
                ' Ce noeud est utilisé.
                Return True
            End If
        Next

        Return False
    End Function
    ''' <summary>
    ''' For each row, Noeuds_meme_Coord returns the first row at the same rounded position, and bars
    ''' pointing to that first node are moved onto the current one. References therefore collect on
    ''' the later duplicate, and the first one becomes unused for Supprimer_Noeud_inutilisé.
    ''' Total_Noeuds_Fusionner grows by one for each bar end redirected, not once per node.
    ''' </summary>
    Private Sub Fusion_Noeuds_Egaux(ByRef Total_Noeuds_Fusionner As Integer)
        ' Parcour des noeuds pour ceux aux même coordonnées
        Dim Coord_X, Coord_Y, Coord_Z As Single
        Dim Num_noeud As Integer
        Dim Index_new_noeud As Integer
        Dim Num_noeud_remplacer As Integer

        For i As Integer = 0 To Tableau_noeud.Rows.Count - 1
            Num_noeud = CInt(Val(Tableau_noeud.Rows(i).Cells(0).Value))
            Coord_X = CSng(Val(Tableau_noeud.Rows(i).Cells(1).Value))
            Coord_Y = CSng(Val(Tableau_noeud.Rows(i).Cells(2).Value))
            Coord_Z = CSng(Val(Tableau_noeud.Rows(i).Cells(3).Value))

            Index_new_noeud = Noeuds_meme_Coord(Coord_X, Coord_Y, Coord_Z, Num_noeud_remplacer)

            If Index_new_noeud <> -1 Then
                Remplacer_Noeud(Num_noeud_remplacer, Num_noeud, Total_Noeuds_Fusionner)
            End If
        Next
    End Sub
    Private Function Noeuds_meme_Coord(ByVal Coord_X As Single, ByVal Coord_Y As Single, ByVal Coord_Z As Single, ByRef Numero_noeuds As Integer) As Integer
        For i As Integer = 0 To Tableau_noeud.Rows.Count - 1

            ' Coordinates are rounded to 0.1 mm before comparing. 100.04 and 100.049 both give
            ' 100.0 and match, while 100.04 and 100.06 give 100.0 and 100.1 and do not match,
            ' although they are closer together. Empty cells read as 0 through Val.
            If Math.Round(Coord_X, 1) = Math.Round(CSng(Val(Tableau_noeud.Rows(i).Cells(1).Value)), 1) And _
               Math.Round(Coord_Y, 1) = Math.Round(CSng(Val(Tableau_noeud.Rows(i).Cells(2).Value)), 1) And _
               Math.Round(Coord_Z, 1) = Math.Round(CSng(Val(Tableau_noeud.Rows(i).Cells(3).Value)), 1) Then

                ' Il y a un noeud avec les même coordonnées, on remplace le noeud existant par celui ci.
                Numero_noeuds = CInt(Val(Tableau_noeud.Rows(i).Cells(0).Value))
                Return i
            End If
        Next
        Return -1
    End Function

    ''' <summary>
    ''' Only the node numbers in bar rows are rewritten here; the node rows themselves are left for
    ''' Supprimer_Noeud_inutilisé.
    ''' </summary>
    Private Sub Remplacer_Noeud(ByVal Noeud_Source As Integer, ByVal Noeud_Destination As Integer, ByRef Total_Noeuds_Fusionner As Integer)
        Dim noeud1, noeud2 As Integer

        For i As Integer = 0 To Tableau_barre.Rows.Count - 1
            noeud1 = CInt(Val(Tableau_barre.Rows(i).Cells(1).Value))
            noeud2 = CInt(Val(Tableau_barre.Rows(i).Cells(2).Value))

            ' A group's first row is matched with itself, so the inequality check keeps it from
            ' being counted or rewritten.
            If (noeud1 = Noeud_Source) And (noeud1 <> Noeud_Destination) Then
                ' Un Noeud dans la Barre, je le remplace par le Noeud_Destination
                Tableau_barre.Rows(i).Cells(1).Value = Noeud_Destination
                Total_Noeuds_Fusionner += 1
            End If
            If (noeud2 = Noeud_Source) And (noeud2 <> Noeud_Destination) Then
                ' Un Noeud dans la Barre, je le remplace par le Noeud_Destination
                Tableau_barre.Rows(i).Cells(2).Value = Noeud_Destination
                Total_Noeuds_Fusionner += 1
            End If
        Next
    End Sub
End Class
