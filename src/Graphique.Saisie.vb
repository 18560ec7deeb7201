' Edit-mode input handling, label drawing, toolbar handlers and 3D helpers for a DirectX view of a
' model built from nodes and bars. Each frame, a saisie_Mode_* routine reads the keyboard through
' ScanTouche and the mouse state. It requests picking by setting Check_Picking_Etiquette and
' Picking_Mode. It uses a result only while picking_Etiquette_reussi is True, then resets that
' flag so each hit is used once. Labels are queued by ecriture_etiquette and painted by
' draw_texte, which highlights selected nodes and bars and nodes aligned with the cursor. Buttons
' and text boxes change display settings and set changement_rendu_graphique to mark the view as
' changed.
#Region "Imports"
Imports Garsavik.Structures3D
Imports System.Runtime.InteropServices
Imports System.Math
Imports Microsoft.DirectX
Imports Microsoft.DirectX.Direct3D
Imports Microsoft.DirectX.Direct3DX
Imports Microsoft.DirectX.DirectInput
#End Region

Partial Public Class Graphique
    Inherits System.Windows.Forms.Form

#Region "mode saisie"
    ''' <summary>
    ''' Plan edit mode. Holding Ctrl asks for node-label picking. Ctrl+click makes the last picked
    ''' node the single selection and then calls Clear_Selection_Noeud. Shift with vertical mouse
    ''' motion moves the plane.
    ''' </summary>
    Private Sub saisie_Mode_Plan()
        If ScanTouche(Key.LeftControl) Then
            Check_Picking_Etiquette = True
            Picking_Mode = eEcritureType.Noeud
        End If
        If clickleft_Pressed AndAlso ScanTouche(Key.LeftControl) Then
            If picking_Etiquette_reussi Then
                Etiquette_Noeud_Selectionne = Etiquette_trouve
                picking_Etiquette_reussi = False
            End If
            Clear_Selection_Noeud()
        End If
        ' Plan_Move stays True only while Shift is held. A negative mousey raises Plan_Hauteur by
        ' one and a positive one lowers it. plan_Speed_Count adds ElapsedTime only on frames with
        ' vertical motion, and the height changes only once it reaches plan_Vitesse_deplacement.
        ' For example, with a threshold of 0.2 and 0.05 per frame, a step happens about every
        ' fourth moving frame.
        If ScanTouche(Key.LeftShift) Then
            Plan_Move = True
            If mousey < 0 Then
                If plan_Speed_Count >= plan_Vitesse_deplacement Then
                    Plan_Hauteur += 1
                    Update_Plan()
                    plan_Speed_Count = 0
                End If
                ' The frame time is added after any reset, so the count after a step already holds
                ' one frame's worth.
                plan_Speed_Count += ElapsedTime
            ElseIf mousey > 0 Then
                If plan_Speed_Count >= plan_Vitesse_deplacement Then
                    Plan_Hauteur -= 1
                    Update_Plan()
                    plan_Speed_Count = 0
                End If
                plan_Speed_Count += ElapsedTime
            End If
        Else
            Plan_Move = False
        End If
    End Sub

    ''' <summary>
    ''' Each frame, the mouse ray is cut with the plane through the first three Plan_Grille points
    ''' and snapped with ToGrid. The result, Selection_Mesh_Position, is the preview point that
    ''' draw_texte compares node labels against.
    ''' </summary>
    Private Sub saisie_Mode_Noeud_Ajouter()
        Selection_Mesh_Position = ToGrid(Picking_Line(mMousePictureBox_X, mMousePictureBox_Y, Plan_Grille(0).Position, Plan_Grille(1).Position, Plan_Grille(2).Position))
        If (ScanTouche(Key.LeftControl) And clickleft_Pressed) Then
            ' The render Z is passed as the second coordinate and the render Y as the third, so
            ' model and display axes differ in order. draw_texte swaps them back the same way when
            ' comparing positions.
            Données_définition.Ajout_Noeud(Selection_Mesh_Position.X, Selection_Mesh_Position.Z, Selection_Mesh_Position.Y, LIBRE)
            changement_rendu_graphique = True
        End If
    End Sub

    ''' <summary>
    ''' Same snapped preview point as node creation, but Ctrl+click moves the node in
    ''' Etiquette_Noeud_Selectionne instead of adding one.
    ''' </summary>
    Private Sub saisie_Mode_Noeud_Deplacer()
        Selection_Mesh_Position = ToGrid(Picking_Line(mMousePictureBox_X, mMousePictureBox_Y, Plan_Grille(0).Position, Plan_Grille(1).Position, Plan_Grille(2).Position))
        If (ScanTouche(Key.LeftControl) And clickleft_Pressed) Then ' deplacer le noeud au lieu de le créer

            Données_définition.Deplace_Noeud(Selection_Mesh_Position.X, Selection_Mesh_Position.Z, Selection_Mesh_Position.Y, Etiquette_Noeud_Selectionne, False)
            ' The move is one-shot: unchecking the box and switching back to node mode ends it
            ' after a single placement.
            CheckBox_Deplacer_Noeud.Checked = False
            Definir_Mode_Edition = eEditionMode.Noeud
            changement_rendu_graphique = True
        End If
    End Sub

    ''' <summary>
    ''' Node selection mode. Ctrl+Shift+click builds a multi-selection, and Ctrl+click alone picks a
    ''' single node.
    ''' </summary>
    Private Sub Saisie_Mode_Noeuds()
        If ScanTouche(Key.LeftControl) Then
            Check_Picking_Etiquette = True
            Picking_Mode = eEcritureType.Noeud
        End If
        ' This test must come before the plain Ctrl+click branch, because a Ctrl+Shift+click would
        ' also match that branch.
        If clickleft_Pressed AndAlso ScanTouche(Key.LeftControl) AndAlso ScanTouche(Key.LeftShift) Then
            ' A node that was single-selected (anything but -1) is moved into the multi-selection
            ' first, so switching to multi-select keeps it. The test against Etiquette_trouve
            ' keeps it from being added twice when it is also the node just picked.
            If Etiquette_Noeud_Selectionne <> -1 And Etiquette_Noeud_Selectionne <> Etiquette_trouve Then
                AddTo_Selection_Noeud(Etiquette_Noeud_Selectionne)
                Etiquette_Noeud_Selectionne = -1
            End If
            If picking_Etiquette_reussi Then
                AddTo_Selection_Noeud(Etiquette_trouve)
                picking_Etiquette_reussi = False
            End If
        ElseIf clickleft_Pressed AndAlso ScanTouche(Key.LeftControl) Then
            If picking_Etiquette_reussi Then
                Etiquette_Noeud_Selectionne = Etiquette_trouve
                picking_Etiquette_reussi = False
            End If
            Clear_Selection_Noeud()
        End If
    End Sub

    ''' <summary>
    ''' MultiSelection_Actif is True only on the frame of a Ctrl+Shift+click and is reset at the
    ''' start of every call.
    ''' </summary>
    Private Sub saisie_Mode_Barres()
        MultiSelection_Actif = False
        If ScanTouche(Key.LeftControl) And clickleft_Pressed And ScanTouche(Key.LeftShift) Then
            Selection_Picking_Barre.Clear()
            changement_rendu_graphique = True
            MultiSelection_Actif = True
            ' If a bar label was already picked, it is used at once. Otherwise Check_Picking_Barre
            ' asks for picking on the bars themselves.
            If Etiquette_trouve <> -1 AndAlso picking_Etiquette_reussi Then
                If Etiquette_trouve <> -1 Then AddTo_Selection_Barre(Etiquette_trouve)
                picking_Etiquette_reussi = False
            Else
                Check_Picking_Barre = True
            End If
            picking_Etiquette_reussi = False
        ElseIf ScanTouche(Key.LeftControl) And clickleft_Pressed Then
            Selection_Picking_Barre.Clear()
            Clear_Selection_Barre()
            changement_rendu_graphique = True
            MultiSelection_Actif = False
            If Etiquette_trouve <> -1 AndAlso picking_Etiquette_reussi Then
                Selectionne_barre = Etiquette_trouve
                picking_Etiquette_reussi = False
            Else
                Check_Picking_Barre = True
            End If
            picking_Etiquette_reussi = False
        End If
        ' Label picking is requested after the click handling, so a hit found now is used on a
        ' later click.
        If ScanTouche(Key.LeftControl) Then
            Check_Picking_Etiquette = True
            Picking_Mode = eEcritureType.Barre
        End If
    End Sub

    ''' <summary>
    ''' Bar creation mode. Node picking is requested on every frame, not only while Ctrl is held.
    ''' Each Ctrl+click adds the picked node to the node selection and passes the whole selection to
    ''' Lier_Selection(False).
    ''' </summary>
    Private Sub saisie_Mode_Barres_Ajouter()
        Check_Picking_Etiquette = True
        Picking_Mode = eEcritureType.Noeud
        If clickleft_Pressed AndAlso ScanTouche(Key.LeftControl) Then
            ' A node selected earlier in node mode joins the selection first, so it can serve as
            ' the first end.
            If Etiquette_Noeud_Selectionne <> -1 And Etiquette_Noeud_Selectionne <> Etiquette_trouve Then
                AddTo_Selection_Noeud(Etiquette_Noeud_Selectionne)
                Etiquette_Noeud_Selectionne = -1
            End If
            If picking_Etiquette_reussi Then
                AddTo_Selection_Noeud(Etiquette_trouve)
                picking_Etiquette_reussi = False
                Lier_Selection(False)
            End If
        End If
    End Sub
    Private Sub saisie_Mode_Barres_Deplacer()

    End Sub
#End Region


#Region "Ecriture"
    ''' <summary>
    ''' Maps a label type to its default box style through the ByRef outputs. moment, Info, effort,
    ''' deformee and coord get a black frame on a white fill. repere_local, Barre, Noeud and unknown
    ''' types start with no frame or fill. Barre and Noeud still carry their own fill colour.
    ''' </summary>
    Private Sub Format_Ecriture(ByVal WriteType As eEcritureType, ByRef AvecFond As Boolean, ByRef AvecCadre As Boolean, ByRef couleur_cadre As Color, ByRef couleur_fond As Color)
        Select Case WriteType
            Case eEcritureType.moment
                AvecFond = True
                AvecCadre = True
                couleur_cadre = Color.Black
                couleur_fond = Color.White
            Case eEcritureType.Info
                AvecFond = True
                AvecCadre = True
                couleur_cadre = Color.Black
                couleur_fond = Color.White

            Case eEcritureType.effort
                AvecFond = True
                AvecCadre = True
                couleur_cadre = Color.Black
                couleur_fond = Color.White

            Case eEcritureType.deformee
                AvecFond = True
                AvecCadre = True
                couleur_cadre = Color.Black
                couleur_fond = Color.White

            Case eEcritureType.coord
                AvecFond = True
                AvecCadre = True
                couleur_cadre = Color.Black
                couleur_fond = Color.White

            Case eEcritureType.repere_local
                AvecFond = False
                AvecCadre = False
                couleur_cadre = Color.Black
                couleur_fond = Color.White

            Case eEcritureType.Barre
                AvecFond = False
                AvecCadre = False
                couleur_cadre = Color.Black
                couleur_fond = Color.LightGreen

            Case eEcritureType.Noeud
                AvecFond = False
                AvecCadre = False
                couleur_cadre = Color.Black
                couleur_fond = Color.LightPink
            Case Else
                AvecFond = False
                AvecCadre = False
                couleur_cadre = Color.Black
                couleur_fond = Color.White
        End Select
    End Sub

    ''' <summary>
    ''' Queues one label for drawing. While Ecriture_Array_Build is True, the call starts a new
    ''' batch. If mNeed_Update is False, it leaves at once without touching the list or the flag, so
    ''' every call in that batch is skipped. Otherwise the list is cleared, and the flag is reset so
    ''' later calls in the batch just append.
    ''' </summary>
    Public Sub ecriture_etiquette(ByVal texte As String, ByVal vecteur As Microsoft.DirectX.Vector3, ByVal couleur As Color, ByRef matrice As Matrix, ByVal eType As eEcritureType)
        If Ecriture_Array_Build Then
            If Not mNeed_Update Then Exit Sub
            Ecriture_Array.Clear()
        End If
        myText = New struct_Ecriture
        myText.Texte = texte
        myText.Position3D = vecteur
        myText.transform = matrice
        myText.Couleur = couleur
        myText.WriteType = eType
        Ecriture_Array_Build = False
        Ecriture_Array.Add(myText)
        myText = Nothing
    End Sub

    ''' <summary>
    ''' Draws one queued label. The style arguments are ByVal, so the highlight changes below affect
    ''' only this draw. The rules run in order and later ones override earlier ones: selection turns
    ''' the fill cyan, then cursor alignment in node-add, node-move or plan mode turns it white,
    ''' green or red.
    ''' </summary>
    Private Sub draw_texte(ByVal avecCadre As Boolean, ByVal avecFond As Boolean, ByVal couleur_cadre As Color, ByVal couleur_cadrefond As Color, ByVal myEcriture As struct_Ecriture)
        If Mode_Edition_Actif AndAlso myEcriture.WriteType = eEcritureType.Noeud Then
            ' Val reads only the leading number of the label text. A label that starts with a
            ' non-digit gives 0.
            Dim temp_etiquette As Integer = Val(myEcriture.Texte)
            If temp_etiquette = Etiquette_Noeud_Selectionne Then
                avecFond = True
                avecCadre = True
                couleur_cadrefond = Color.Cyan
            End If
            If SelectionMultiple_Noeud.Count > 0 Then
                For i As Integer = 0 To SelectionMultiple_Noeud.Count - 1
                    If temp_etiquette = SelectionMultiple_Noeud.Item(i).Index Then
                        avecFond = True
                        avecCadre = True
                        couleur_cadrefond = Color.Cyan
                    End If
                Next
            End If
        End If

        ' The single selected bar is highlighted even outside edit mode. Bars in the
        ' multi-selection are highlighted only in edit mode.
        If myEcriture.WriteType = eEcritureType.Barre Then
            Dim temp_etiquette As Integer = Val(myEcriture.Texte)
            If temp_etiquette = Barre_Selectionnee Then
                avecFond = True
                avecCadre = True
                couleur_cadrefond = Color.Cyan
            End If
            If Mode_Edition_Actif AndAlso SelectionMultiple_Barre.Count > 0 Then
                For i As Integer = 0 To SelectionMultiple_Barre.Count - 1
                    If temp_etiquette = SelectionMultiple_Barre.Item(i).Index Then
                        avecFond = True
                        avecCadre = True
                        couleur_cadrefond = Color.Cyan
                    End If
                Next
            End If
        End If

        ' Alignment guide: compares the node label's position with the preview point, coordinate
        ' by coordinate.
        If Mode_Edition_Actif AndAlso (Mode_Edition = eEditionMode.Noeud_Ajouter Or _
        Mode_Edition = eEditionMode.Noeud_Deplacer Or Mode_Edition = eEditionMode.Plan) AndAlso myEcriture.WriteType = eEcritureType.Noeud Then
            Dim temp_Vector As Vector3 = Selection_Mesh_Position

            ' In plan mode, only the coordinate across the plane comes from Plan_Milieu. The other
            ' two are set to Single.MinValue so they never match, and a node is marked white
            ' exactly when it lies in the plane.
            If Mode_Edition = eEditionMode.Plan Then
                temp_Vector = Plan_Milieu()
                If Plan_Axe = 0 Then
                    temp_Vector = New Vector3(temp_Vector.X, Single.MinValue, Single.MinValue)
                ElseIf Plan_Axe = 1 Then
                    temp_Vector = New Vector3(Single.MinValue, temp_Vector.Y, Single.MinValue)
                ElseIf Plan_Axe = 2 Then
                    temp_Vector = New Vector3(Single.MinValue, Single.MinValue, temp_Vector.Z)
                End If
            End If
            ' The comparisons are exact, so they match only identical values, such as the
            ' grid-snapped ones from ToGrid. Example: preview (10, 0, 20) and label Position3D
            ' (10, 20, 5). X matches, Position3D.Z 5 is not Y 0, and Position3D.Y 20 equals Z 20,
            ' so nbCoord = 2.
            Dim nbCoord As Integer
            Dim isEqualZ As Boolean
            Dim isEqualY As Boolean
            Dim isEqualX As Boolean
            If myEcriture.Position3D.X = temp_Vector.X Then
                nbCoord += 1
                isEqualX = True
            End If
            If myEcriture.Position3D.Z = temp_Vector.Y Then
                nbCoord += 1
                isEqualY = True
            End If
            If myEcriture.Position3D.Y = temp_Vector.Z Then
                nbCoord += 1
                isEqualZ = True
            End If
            If nbCoord > 0 Then
                avecFond = True
                avecCadre = True
                couleur_cadrefond = Color.White
            End If
            ' With two matches, the single differing axis gets its Selection_Mesh_AxeRouge flag,
            ' marking the axis that joins the node to the preview. In the example above that is
            ' index 1. This method only ever sets these flags to True.
            If nbCoord > 1 Then 'test la couleur en fonction de l'alignement
                If isEqualX = False Then Selection_Mesh_AxeRouge(0) = True
                If isEqualY = False Then Selection_Mesh_AxeRouge(1) = True
                If isEqualZ = False Then Selection_Mesh_AxeRouge(2) = True
                couleur_cadrefond = Color.LimeGreen
            End If
            ' All three match: the preview point sits exactly on this node.
            If nbCoord = 3 Then
                couleur_cadrefond = Color.Red
            End If
        End If

        ' The frame is the full Cadre rectangle in the frame colour. The fill is drawn over it,
        ' inset by one pixel on each side, which leaves a one-pixel border. Both stretch
        ' Texture_Empty to the rectangle size and use the depth of Position2D.
        If avecCadre Then
            mySprite.Transform = Matrix.Translation(New Vector3(myEcriture.Cadre.X, myEcriture.Cadre.Y, myEcriture.Position2D.Z))
            mySprite.Draw(Texture_Empty, New Rectangle(0, 0, myEcriture.Cadre.Width, myEcriture.Cadre.Height), New Vector3, New Vector3, couleur_cadre)
        End If

        If avecFond Then
            mySprite.Transform = Matrix.Translation(New Vector3(myEcriture.Cadre.X + 1, myEcriture.Cadre.Y + 1, myEcriture.Position2D.Z))
            mySprite.Draw(Texture_Empty, New Rectangle(0, 0, myEcriture.Cadre.Width - 2, myEcriture.Cadre.Height - 2), New Vector3, New Vector3, couleur_cadrefond)
        End If
        ' The text is drawn last so it sits on top of the frame and fill.
        mySprite.Transform = Matrix.Translation(myEcriture.Position2D)
        D3DEcriture.DrawText(mySprite, myEcriture.Texte, 0, 0, myEcriture.Couleur)
    End Sub

#End Region

#Region "Bouton"

    ''' <summary>
    ''' Camera preset buttons: each one calls Camera_View with a fixed view.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button2.Click
        Camera_View(eCameraView.Left)
    End Sub

    Private Sub Button3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button3.Click
        Camera_View(eCameraView.right)
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Camera_View(eCameraView.Back)
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Camera_View(eCameraView.Top)
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        Camera_View(eCameraView.Down)
    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        Camera_View(eCameraView.Iso)
    End Sub

    Private Sub Bouton_Aide_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Bouton_Aide.Click
        Graphique_aide.Show()
    End Sub

    Private Sub Combo_charge_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Combo_charge.SelectedIndexChanged
        ' The list index becomes the load case number, which is -1 when nothing is selected.
        numero_chargement = Combo_charge.SelectedIndex
        changement_rendu_graphique = True
    End Sub

    Private Sub Bouton_noeud_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Bouton_noeud.Click
        ' Display toggles flip their flag and set changement_rendu_graphique so the next frame
        ' redraws.
        affichage_numero_noeuds = Not affichage_numero_noeuds
        changement_rendu_graphique = True
    End Sub

    Private Sub Bouton_barre_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Bouton_barre.Click
        affichage_numero_barres = Not affichage_numero_barres
        changement_rendu_graphique = True
    End Sub

    Private Sub Bouton_3D_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Bouton_3D.Click
        affichage_3D = Not affichage_3D
        changement_rendu_graphique = True
    End Sub

    Private Sub Bouton_local_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Bouton_local.Click
        affichage_repere_local = Not affichage_repere_local
        changement_rendu_graphique = True
    End Sub

    Private Sub Bouton_vue_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Bouton_vue.Click
        Camera_View(eCameraView.Front)
    End Sub

    Private Sub Bouton_screenshot_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Bouton_screenshot.Click
        ' The default path is used when no file path is set.
        If chemin_fichier Is Nothing Then chemin_fichier = "C:\calcul.flm"

        ' The counter is raised before saving, so the first capture gets suffix 1.
        compteur_screenshot += 1
        Using backBuffer As Surface = DirectX9.GetBackBuffer(0, 0, BackBufferType.Mono)
            ' The name drops the last four characters of the path (the extension) and appends "_",
            ' the counter and ".jpg". Str puts a leading space before a positive number, which
            ' Substring(1) removes. Example: "C:\calcul.flm" with counter 3 gives
            ' "C:\calcul_3.jpg".
            SurfaceLoader.Save((chemin_fichier.Substring(0, chemin_fichier.Length - 4) & "_" & Str(compteur_screenshot).Substring(1)) & ".jpg", ImageFileFormat.Jpg, backBuffer)
        End Using
    End Sub

    Private Sub Bouton_ancrage_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Bouton_ancrage.Click
        ' IIf here just inverts the Boolean, the same as Not.
        affichage_platine = IIf(affichage_platine, False, True)
        changement_rendu_graphique = True
    End Sub

    Private Sub Bouton_assemblage_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Bouton_assemblage.Click
        affichage_assemblages = IIf(affichage_assemblages, False, True)
        changement_rendu_graphique = True
    End Sub

    Private Sub Bouton_relachement_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Bouton_relachement.Click
        affichage_relachements = IIf(affichage_relachements, False, True)
        changement_rendu_graphique = True
    End Sub

    Private Sub Bouton_jumelle_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Bouton_jumelle.Click
        Try
            ' The typed text is converted to an integer. Cancel (empty text) or non-numeric input
            ' throws, and the Catch leaves Barre_Selectionnee and the redraw flag unchanged.
            Barre_Selectionnee = InputBox("Choisissez un numéro de barre", "Recherche", , -1, -1)
            changement_rendu_graphique = True
        Catch
        End Try
    End Sub

    Private Sub Combo_deformee_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Combo_deformee.SelectedIndexChanged
        ' The deformed-shape case is only taken once a calculation has run, but a redraw is
        ' requested either way.
        If calcul_effectue Then
            selection_index_cas_deformee = Combo_deformee.SelectedIndex
        End If
        changement_rendu_graphique = True
    End Sub
    Private Sub Textbox_zoom_deformee_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Textbox_zoom_deformee.TextChanged
        ' Empty text falls back to a factor of 1, leaving the deformation unscaled. Other text is
        ' converted implicitly, and non-numeric text is ignored.
        If Textbox_zoom_deformee.Text <> "" Then
            Try
                zoom_deformee = Textbox_zoom_deformee.Text
            Catch
            End Try
        Else
            zoom_deformee = 1
        End If
    End Sub

    Private Sub TextBox_taille_blocage_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox_taille_blocage.TextChanged
        ' Empty text resets the size to 0. Non-numeric text is dropped by the Catch, so the
        ' previous value stays.
        If TextBox_taille_blocage.Text <> "" Then
            Try
                taille_blocage = TextBox_taille_blocage.Text
            Catch
            End Try
        Else
            taille_blocage = 0
        End If
    End Sub

    Private Sub TextBox_rayon_cheville_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox_rayon_cheville.TextChanged
        If TextBox_rayon_cheville.Text <> "" Then
            rayon_cheville = TextBox_rayon_cheville.Text
        Else
            rayon_cheville = 0
        End If
    End Sub

    Private Sub TextBox_taille_chargement_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox_taille_chargement.TextChanged
        If TextBox_taille_chargement.Text <> "" Then
            ' CInt rounds fractional text to the nearest integer, with halves going to even: "2.5"
            ' gives 2.
            taille_chargement = CInt(TextBox_taille_chargement.Text)
        Else
            taille_chargement = 0
        End If
    End Sub

    Private Sub TextBox_diamètre_chargement_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox_diamètre_chargement.TextChanged
        If TextBox_diamètre_chargement.Text <> "" Then
            diametre_chargement = TextBox_diamètre_chargement.Text
        Else
            diametre_chargement = 0
        End If
    End Sub

    Private Sub ComboBox_vitesse_translation_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox_vitesse_translation.SelectedIndexChanged
        ' The combo text is converted to a number. A value of 0 is replaced by 100, and that
        ' default is written back into the box.
        deplacement_camera = ComboBox_vitesse_translation.Text
        If deplacement_camera = 0 Then
            deplacement_camera = 100
            ComboBox_vitesse_translation.SelectedText = 100
        End If
    End Sub

    Private Sub ComboBox_taille_police_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox_taille_police.SelectedIndexChanged
        ' A font size of 0 falls back to 10 before Police_Ecriture builds the font at that size.
        taille_police = ComboBox_taille_police.Text
        If taille_police = 0 Then
            taille_police = 10
            ComboBox_taille_police.SelectedText = 10
        End If
        Police_Ecriture(taille_police)
    End Sub
#End Region

#Region "GESTION SOURIS et CLAVIER"

    Private Sub PictureBox_Render_ClientSizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox_Render.ClientSizeChanged
        ' The Direct3D device is reset whenever the render box's client area changes size.
        Reset_Device()
    End Sub

    Private Sub PictureBox_Render_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox_Render.MouseDown
        mCanMove = True
        PictureBox_Render.Focus()
    End Sub

    Private Sub Graphique_ResizeBegin(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ResizeBegin
        ' The render loop flag is raised for the whole drag of a resize and cleared when it ends.
        arret_boucle_graphique = True
    End Sub

    Private Sub Graphique_ResizeEnd(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ResizeEnd
        arret_boucle_graphique = False
    End Sub

    Private Sub PictureBox_Render_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox_Render.MouseHover

        ' Hovering gives the render box keyboard focus when this form is active or focused, so key
        ' presses reach the view.
        If Form.ActiveForm Is Me Then 'prise de focus
            PictureBox_Render.Focus()
        ElseIf Focused Then
            PictureBox_Render.Focus()
        End If
        ' mCanMove is True from a hover or click until the pointer leaves the box.
        mCanMove = True
    End Sub

    Private Sub PictureBox_Render_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox_Render.MouseLeave
        mCanMove = False
    End Sub

    Private Sub PictureBox_Render_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox_Render.MouseMove
        ' Pointer coordinates relative to the render box, used by the picking ray in node add and
        ' move modes.
        mMousePictureBox_X = e.X
        mMousePictureBox_Y = e.Y
    End Sub

#End Region

#Region "2D, 3D"
    ''' <summary>
    ''' Sets the source and destination blend factors and the blend operation, then turns alpha
    ''' blending on or off with Enable.
    ''' </summary>
    Private Sub Alpha_Bend(ByVal Operation As BlendOperation, ByVal Source As Microsoft.DirectX.Direct3D.Blend, ByVal Destination As Microsoft.DirectX.Direct3D.Blend, ByVal Enable As Boolean)
        DirectX9.RenderState.SourceBlend = Source
        DirectX9.RenderState.DestinationBlend = Destination
        DirectX9.RenderState.BlendOperation = Operation
        DirectX9.RenderState.AlphaBlendEnable = Enable
    End Sub

    ''' <summary>
    ''' Builds a texture from a bitmap with one colour made transparent. The source is copied into a
    ''' temporary texture, replacing pixels that equal colorkey with transparent black. The final
    ''' texture is made from that copy with Texture.FromBitmap. colorkey is a full ARGB value, so
    ''' its alpha must match too.
    ''' </summary>
    Friend Sub BitmapToTexture(ByRef bitmap As Bitmap, ByRef texture As Texture, ByVal colorkey As Integer)
        texture = New Texture(DirectX9, bitmap.Width, bitmap.Height, 0, 0, Format.A8R8G8B8, Pool.Managed)
        Dim pitch As Integer
        Dim sourceBms As GraphicsStream = CType(texture.LockRectangle(0, LockFlags.None, pitch), GraphicsStream)
        ' This bitmap writes straight into the locked level-0 surface, with the row stride given
        ' by the surface pitch.
        Dim sourceBmp As New Bitmap(bitmap.Width, bitmap.Height, pitch, Imaging.PixelFormat.Format32bppPArgb, sourceBms.InternalData)
        For AxeY As Integer = 0 To bitmap.Height - 1
            For AxeX As Integer = 0 To bitmap.Width - 1
                Dim temp As System.Drawing.Color = bitmap.GetPixel(AxeX, AxeY)
                If temp = Color.FromArgb(colorkey) Then
                    sourceBmp.SetPixel(AxeX, AxeY, Color.FromArgb(0, 0, 0, 0))
                Else
                    sourceBmp.SetPixel(AxeX, AxeY, temp)
                End If
            Next
        Next
        ' FromBitmap must run while the temporary surface is still locked, because sourceBmp reads
        ' that memory. Only afterwards is the surface unlocked and disposed.
        Dim firstTexture As Texture = texture
        texture = Microsoft.DirectX.Direct3D.Texture.FromBitmap(DirectX9, sourceBmp, 0, Pool.Managed)
        firstTexture.UnlockRectangle(0)
        firstTexture.Dispose()
        sourceBms.Dispose() : sourceBms = Nothing
        sourceBmp.Dispose() : sourceBmp = Nothing
    End Sub

    ''' <summary>
    ''' Turns a mouse position into the point where its view ray meets the horizontal plane Y =
    ''' Plane_Altitude. The pixel is mapped to the -1..1 range and divided by the projection scale,
    ''' giving a view-space direction at depth 1. For example, the centre of the viewport gives X =
    ''' 0.
    ''' </summary>
    Private Shared Function Get_MouseCoord3D(ByVal MouseX As Integer, ByVal MouseY As Integer, ByVal Plane_Altitude As Single) As Vector3
        Dim mat As Matrix, plan As Plane, res As Vector3
        Dim mouse_3D As Vector3
        Dim rayon As Vector3
        Dim Position_camera As Vector3

        mouse_3D.X = (((2.0! * MouseX / DirectX9.Viewport.Width) - 1) / matrice_Projection.M11)
        ' Y is negated because screen rows grow downward while view Y grows upward.
        mouse_3D.Y = ((-((2.0! * MouseY / DirectX9.Viewport.Height) - 1) / matrice_Projection.M22))
        mouse_3D.Z = 1

        ' The inverse view matrix rotates the direction into world space using its 3×3 part. Its
        ' fourth row, in DirectX row-vector form, is the camera position.
        mat = matrice_Camera
        mat.Invert()
        rayon.X = mouse_3D.X * mat.M11 + mouse_3D.Y * mat.M21 + mouse_3D.Z * mat.M31
        rayon.Y = mouse_3D.X * mat.M12 + mouse_3D.Y * mat.M22 + mouse_3D.Z * mat.M32
        rayon.Z = mouse_3D.X * mat.M13 + mouse_3D.Y * mat.M23 + mouse_3D.Z * mat.M33
        Position_camera.X = mat.M41
        Position_camera.Y = mat.M42
        Position_camera.Z = mat.M43

        ' All three points share the same Y, so the plane is horizontal at that altitude.
        plan = Plane.FromPoints(New Vector3(1, Plane_Altitude, 1), New Vector3(1, Plane_Altitude, 0), New Vector3(0, Plane_Altitude, 1))
        res = Plane.IntersectLine(plan, Position_camera, Position_camera + rayon)

        Return New Vector3(res.X, res.Y, res.Z)

    End Function

    ''' <summary>
    ''' Snaps value to the nearest multiple of Grid. CInt rounds half to even, then the product is
    ''' rounded to a whole number. Example: 7.4 with grid 5 gives 1.48, then 1, then 5. Example:
    ''' 12.5 with grid 5 gives 2.5, then 2, then 10. With grid 0.5, 1.3 becomes 1.5 and then 2. A
    ''' grid of 0 makes CInt overflow.
    ''' </summary>
    Private Function Grille(ByVal value As Single, ByVal Grid As Single) As Single
        Return Math.Round(CInt(value / Grid) * Grid, 0)
    End Function

    ''' <summary>
    ''' Each axis is snapped independently with Plan_Taille_Case.
    ''' </summary>
    Private Function ToGrid(ByVal vec3 As Vector3) As Vector3
        Dim temp_Vector As Vector3
        temp_Vector.X = Grille(vec3.X, Plan_Taille_Case)
        temp_Vector.Y = Grille(vec3.Y, Plan_Taille_Case)
        temp_Vector.Z = Grille(vec3.Z, Plan_Taille_Case)
        Return temp_Vector
    End Function

    ''' <summary>
    ''' The camera distance is raised only when the model's bounding diameter or half the plane size
    ''' exceeds 10000, with the model taking priority. For example, a radius of 6000 gives a
    ''' distance of 12000, and smaller scenes keep the current distance.
    ''' </summary>
    Public Sub Check_DistanceCam()
        If BoundingCube.Radius * 2 > 10000.0! Then
            Camera_Distance = BoundingCube.Radius * 2
        ElseIf Plan_Taille / 2 > 10000 Then
            Camera_Distance = Plan_Taille / 2
        End If
    End Sub

    ''' <summary>
    ''' Fills a world matrix in DirectX row-vector form: scale, then rotation about X, then Y, then
    ''' Z, with angles in degrees, then translation in the fourth row. M14, M24 and M34 are not
    ''' written, so they keep the values of the matrix passed in.
    ''' </summary>
    Private Sub Set_MatrixWorld(ByRef Matrice As Matrix, ByVal position As Vector3, ByVal scale As Vector3, ByVal rotation As Vector3)
        Dim cosinus_X As Single = Math.Cos(rotation.X * (PI / 180))
        Dim cosinus_Y As Single = Math.Cos(rotation.Y * (PI / 180))
        Dim cosinus_Z As Single = Math.Cos(rotation.Z * (PI / 180))
        Dim sinus_X As Single = Math.Sin(rotation.X * (PI / 180))
        Dim sinus_Y As Single = Math.Sin(rotation.Y * (PI / 180))
        Dim sinus_Z As Single = Math.Sin(rotation.Z * (PI / 180))
        Matrice.M11 = scale.X * cosinus_Y * cosinus_Z : Matrice.M12 = scale.X * cosinus_Y * sinus_Z : Matrice.M13 = -scale.X * sinus_Y
        Matrice.M21 = -scale.Y * cosinus_X * sinus_Z + scale.Y * sinus_X * sinus_Y * cosinus_Z : Matrice.M22 = scale.Y * cosinus_X * cosinus_Z + scale.Y * sinus_X * sinus_Y * sinus_Z : Matrice.M23 = scale.Y * sinus_X * cosinus_Y
        Matrice.M31 = scale.Z * sinus_X * sinus_Z + scale.Z * cosinus_X * sinus_Y * cosinus_Z : Matrice.M32 = -scale.Z * sinus_X * cosinus_Z + scale.Z * cosinus_X * sinus_Y * sinus_Z : Matrice.M33 = scale.Z * cosinus_X * cosinus_Y
        Matrice.M41 = position.X : Matrice.M42 = position.Y : Matrice.M43 = position.Z : Matrice.M44 = 1.0!

    End Sub


#End Region

End Class
