' Draws the structure model of this form with Direct3D, one frame per timer tick: boucle reads the
' mouse and keyboard through Gestion_periph, re-reads nodes, bars, loads and combinations when the
' grids have changed, applies camera and edit input, rebuilds the model only when
' changement_rendu_graphique was set, then draws the labels and resolves bar and label picking.
' Shared flags link the steps: changement_rendu_graphique asks for a rebuild, and
' Check_Picking_Barre and Check_Picking_Etiquette ask for picking during one frame, after which
' Picking_Reset clears them. Reset_Device pauses the loop through Arreter_Boucle and resumes it
' with Lancer_Boucle; the two handshake through arret_boucle_graphique and mBoucle_Arreter.
' Camera_View, Reset_Variable and Clear change camera, selection and buffers from outside the
' loop.
Imports Microsoft.Win32

Imports System

Imports Microsoft.DirectX
Imports Microsoft.DirectX.Direct3D
Imports Microsoft.DirectX.DirectInput

Imports System.Windows.Forms
Imports System.Drawing
Imports System.Drawing.Color


Imports System.Math

Partial Public Class Graphique
    Inherits System.Windows.Forms.Form

#Region "Plan, sélection et périphérique"
    ''' <summary>
    ''' Fills the four corners of the square grid plane at height hauteur, from -Taille to Taille in
    ''' X and Z. In VB, * binds tighter than \, so the coefficient is Taille \ (Taille_Case_Grille *
    ''' 2): with Taille 1000 and cells of 100 it is 1000 \ 200 = 5 texture repeats across the
    ''' 2000-unit width. When Taille is under twice the cell size the quotient is 0, and every
    ''' corner gets the same texture coordinate.
    ''' </summary>
    Private Sub Defini_PlanOLD(ByVal Taille As Integer, ByVal hauteur As Integer, ByVal Taille_Case_Grille As Integer)

        ' The cursor sphere is a quarter of a grid cell: cells of 100 give a scale of 25. Integer
        ' division gives 0 for cells under 4.
        Selection_Mesh_ScaleFactor = Taille_Case_Grille \ 4
        Dim texture_grille_coeff As Single = Taille \ Taille_Case_Grille * 2

        ' The corners go round the square in order, so the two-triangle TriangleFan drawn in
        ' Rendu_Grille covers the whole plane.
        Plan_Grille(0).Position = New Vector3(Taille, hauteur, -Taille)
        Plan_Grille(0).Tu = 1 * texture_grille_coeff
        Plan_Grille(0).Tv = 0

        Plan_Grille(1).Position = New Vector3(-Taille, hauteur, -Taille)
        Plan_Grille(1).Tu = 0
        Plan_Grille(1).Tv = 0

        Plan_Grille(2).Position = New Vector3(-Taille, hauteur, Taille)
        Plan_Grille(2).Tu = 0
        Plan_Grille(2).Tv = 1 * texture_grille_coeff

        Plan_Grille(3).Position = New Vector3(Taille, hauteur, Taille)
        Plan_Grille(3).Tu = 1 * texture_grille_coeff
        Plan_Grille(3).Tv = 1 * texture_grille_coeff

    End Sub
    ''' <summary>
    ''' Builds the edit cursor as a unit sphere with a 1×1 texture of the given colour;
    ''' Rendu_Selection_Mesh binds that texture while drawing the sphere, so this colour is the one
    ''' it shows.
    ''' </summary>
    Private Sub Create_Selection_Mesh(ByVal Couleur As Color)

        Selection_Mesh = Mesh.Sphere(DirectX9, 1.0F, 32, 32)

        Dim Bitmap_temp As New Bitmap(1, 1, System.Drawing.Imaging.PixelFormat.Format24bppRgb)
        Bitmap_temp.SetPixel(0, 0, Couleur)

        Selection_Mesh_TextureColor = Texture.FromBitmap(DirectX9, Bitmap_temp, 0, Pool.Managed)

        ' The bitmap is needed only as the source of the managed texture, so it is released as
        ' soon as the texture exists.
        Bitmap_temp.Dispose() : Bitmap_temp = Nothing

    End Sub
    ''' <summary>
    ''' Brings the panel back to the current settings: clears the bounding cube, copies the sizes
    ''' into their text boxes and rebuilds the speed, font, load and deformed-shape lists.
    ''' </summary>
    Private Sub initialisation()

        Structures3D.BoundingCube.Clear()

        TextBox_taille_blocage.Text = taille_blocage.ToString
        TextBox_rayon_cheville.Text = rayon_cheville.ToString
        TextBox_taille_chargement.Text = taille_chargement.ToString
        TextBox_diamètre_chargement.Text = diametre_chargement.ToString

        ComboBox_vitesse_translation.Items.Clear()
        ComboBox_vitesse_translation.Text = ""
        ComboBox_vitesse_translation.SelectedText = Nothing
        ' Offers eleven speeds in steps of 10 around the current one: a deplacement_camera of 100
        ' lists 50, 60 … 150. Below 50 the list starts at zero or at negative values.
        For index As Integer = CInt(deplacement_camera - 50) To CInt(deplacement_camera + 50) Step 10
            ComboBox_vitesse_translation.Items.Add(index)
        Next
        ' The Text was emptied just before, so this puts the current speed in the edit field, even
        ' if the value is not one of the listed entries.
        ComboBox_vitesse_translation.SelectedText = deplacement_camera.ToString

        ComboBox_taille_police.Items.Clear()
        ComboBox_taille_police.Text = ""
        ComboBox_taille_police.SelectedText = Nothing
        ' Font sizes from 6 to 48 in steps of 2, which makes 22 entries.
        For index As Integer = 6 To 48 Step 2
            ComboBox_taille_police.Items.Add(index)
        Next
        ComboBox_taille_police.SelectedText = taille_police.ToString

        Combo_charge.Items.Clear() : Combo_deformee.Items.Clear()
        Combo_charge.Items.Add("Aucun") : Combo_deformee.Items.Add("Aucune")
        ' Index 0 is "no load". Loads come next, then combinations, so with 3 loads entry 5 is
        ' combination 2. Ecriture_Texte_Info reads selection_index_cas_deformee with this same
        ' layout.
        For index As Integer = 1 To nombre_charges + nombre_combis
            If index <= nombre_charges Then
                Combo_charge.Items.Add(données_charges(index).Numero & DOUBLE_DOT & données_charges(index).Nom)
                Combo_deformee.Items.Add(données_charges(index).Numero & DOUBLE_DOT & données_charges(index).Nom)
            End If
            If index > nombre_charges Then
                ' Column 1 of données_combis is the number and column 2 the name;
                ' Ecriture_Texte_Info also prints column 1.
                Combo_charge.Items.Add(données_combis(index - nombre_charges, 1) & DOUBLE_DOT & données_combis(index - nombre_charges, 2))
                Combo_deformee.Items.Add(données_combis(index - nombre_charges, 1) & DOUBLE_DOT & données_combis(index - nombre_charges, 2))
            End If
        Next
        Combo_charge.SelectedIndex = 0 : Combo_deformee.SelectedIndex = 0

    End Sub
    ''' <summary>
    ''' Resizes the back buffer to PictureBox_Render and resets the Direct3D device. The sprite and
    ''' the font give up their device resources before Reset and take them back afterwards.
    ''' OnResetDevice refuses a nested call, for example from a resize event handled during the
    ''' DoEvents wait in Arreter_Boucle. The Finally always clears that guard and restarts the loop,
    ''' even when Reset throws; the exception still reaches the caller.
    ''' </summary>
    Private Sub Reset_Device()
        If DirectX9 Is Nothing Then Exit Sub
        If OnResetDevice Then Exit Sub
        OnResetDevice = True
        Try

            ' The loop must be stopped first so that no frame is drawn while the device is being
            ' reset.
            Arreter_Boucle()

            presentParams.BackBufferWidth = PictureBox_Render.Width
            presentParams.BackBufferHeight = PictureBox_Render.Height
            mySprite.OnLostDevice() : D3DEcriture.OnLostDevice()
            ' Reset returns the render states to their defaults, so the lines below set them
            ' again.
            DirectX9.Reset(New PresentParameters() {presentParams})
            mySprite.OnResetDevice() : D3DEcriture.OnResetDevice()

            '---------------------------------------------------------------------
            'ANTI ALIASING
            If mSupport_LineAA Then DirectX9.RenderState.AntiAliasedLineEnable = True
            If mSupport_AA > 0 Then DirectX9.RenderState.MultiSampleAntiAlias = True
            DirectX9.RenderState.ZBufferEnable = True
            ' With lighting off, vertex colours and textures show unchanged; the single-pixel
            ' texture colours the cursor sphere.
            DirectX9.RenderState.Lighting = False
            ' No culling, so triangles show from both sides whatever their winding.
            DirectX9.RenderState.CullMode = Cull.None
            DirectX9.SamplerState(0).MagFilter = TextureFilter.Linear
            DirectX9.SamplerState(0).MinFilter = TextureFilter.Linear
            DirectX9.SamplerState(0).MipFilter = TextureFilter.Point
            '---------------------------------------------------------------------

        Finally
            OnResetDevice = False

            Lancer_Boucle()
        End Try

    End Sub
#End Region

#Region "BOUCLE"
    ''' <summary>
    ''' Empties the 3D buffers and asks for a full rebuild on the next frame.
    ''' </summary>
    Public Sub Clear()
        Structures3D.Efface_Rendu3D()
        changement_rendu_graphique = True
    End Sub
    Private Sub Timer_Boucle_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer_Boucle.Tick
        ' Once rendering is no longer possible, the timer switches itself off. While a pause is
        ' requested, a tick only sets mBoucle_Arreter, which is the signal Arreter_Boucle waits
        ' for.
        If mCanRender = False Then Timer_Boucle.Enabled = False : Exit Sub
        If arret_boucle_graphique = False Then
            mBoucle_Arreter = False
            boucle()
        Else
            mBoucle_Arreter = True
        End If
    End Sub
    ''' <summary>
    ''' One frame: input, data re-read, camera and projection, geometry (rebuilt only when
    ''' Need_Update, or walked again for bar picking), edit tools, axes, then the labels.
    ''' </summary>
    Private Sub boucle()
        ' When TestCooperativeLevel returns False the whole frame is skipped, input reading
        ' included.
        If Not TestCooperativeLevel() Then Exit Sub
        ' The device is read once per frame. mousex, mousey and mousez act as per-frame amounts
        ' for rotation, panning and the wheel in saisie_utilisateur.
        Gestion_periph.Acquisition()
        mousex = Gestion_periph.Souris_X
        mousey = Gestion_periph.Souris_Y
        mousez = Gestion_periph.Souris_Z
        clickleft = Gestion_periph.Bouton(0)
        clickcenter = Gestion_periph.Bouton(1)
        clickright = Gestion_periph.Bouton(2)
        ' The held buttons drive camera drags, and the _Pressed states drive the one-shot
        ' Ctrl+click selection.
        clickleft_Pressed = Gestion_periph.Bouton_Appuye(0)
        clickcenter_Pressed = Gestion_periph.Bouton_Appuye(1)
        clickright_Pressed = Gestion_periph.Bouton_Appuye(2)
        'les grilles ont changé : relecture des noeuds, barres, charges et combinaisons
        If changement_donnees_graphique Then
            ' The flag is cleared before reading, so a read that fails is not tried again until
            ' the grids change once more.
            changement_donnees_graphique = False
            ' Une ligne en cours de saisie (appui encore vide) attend la modification suivante.
            Try
                noeuds_récupération(Données_définition.Tableau_noeud)
                barres_récupération(Données_définition.Tableau_barre)
                charges_récupération(Données_définition.Tableau_charge)
                combis_récupération(Données_définition.Tableau_combi)
            Catch ex As NullReferenceException
            End Try
            ' A rebuild is asked for even when a read failed, so the screen shows whatever was
            ' loaded.
            changement_rendu_graphique = True
        End If
        'projection orthogonale : Camera_Zoom = unités par pixel
        Dim vp As Viewport = DirectX9.Viewport
        ' Camera_Zoom is world units per pixel: an 800×600 viewport at zoom 2 gives a 1600×1200
        ' view. The depth range is ±Camera_Distance around the eye.
        matrice_Projection = Matrix.OrthoLH(vp.Width * Camera_Zoom, vp.Height * Camera_Zoom, -Camera_Distance, Camera_Distance)
        'axes de l'écran dans le monde : 50 pixels vers la droite et vers le bas
        horiz1 = Vector3.Unproject(New Vector3(0, 0, 0), vp, matrice_Projection, matrice_Camera, matrice_World)
        horiz2 = Vector3.Unproject(New Vector3(50, 0, 0), vp, matrice_Projection, matrice_Camera, matrice_World)
        vert1 = horiz1
        vert2 = Vector3.Unproject(New Vector3(0, 50, 0), vp, matrice_Projection, matrice_Camera, matrice_World)
        ' Input can change matrice_Camera and Camera_Zoom, which is why the projection is built
        ' again below.
        saisie_utilisateur()
        ' A non-zero mSelect_Barre is a pending request: it becomes the selected bar once and is
        ' then cleared.
        If mSelect_Barre > 0 Then
            Barre_Selectionnee = mSelect_Barre
            mSelect_Barre = 0
        End If
        ' The request is taken and cleared in one step, so anything that asks during this frame,
        ' such as Picking_Reset, gets its rebuild on the next frame.
        mNeed_Update = changement_rendu_graphique
        changement_rendu_graphique = False
        matrice_Projection = Matrix.OrthoLH(vp.Width * Camera_Zoom, vp.Height * Camera_Zoom, -Camera_Distance, Camera_Distance)
        DirectX9.Transform.View = matrice_Camera
        DirectX9.Transform.Projection = matrice_Projection
        DirectX9.Transform.World = matrice_World
        Scene_Begin()
        DirectX9.Clear(ClearFlags.Target Or ClearFlags.ZBuffer, couleur_fond, 1.0F, 0)
        ' The buffers are emptied only for a rebuild; otherwise the previous frame's triangles and
        ' lines are drawn again as they are.
        If mNeed_Update Then Structures3D.Efface_Rendu3D()
        ' A bar-picking frame also walks the model; Picking_Reset then asks for a full rebuild on
        ' the next frame.
        If mNeed_Update Or Check_Picking_Barre Then Dessin_Modele()
        ' Picking_Check comes after Dessin_Modele, which runs on every frame where bar picking is
        ' asked for.
        Picking_Check()
        Structures3D.TriangleArray_Draw()
        Structures3D.LineArray_Draw()
        ' Edit tools and axes are drawn after the model; Rendu_Repère_Local turns the depth test
        ' off so the axes show on top.
        Rendu_Outil_Edition()
        Rendu_Repère_Local()
        'écritures : position à l'écran, cadre, recherche de l'étiquette sous la souris
        mySprite.Begin(SpriteFlags.AlphaBlend)
        ' The hit flag starts false on a label-picking frame, so only a hit found in this frame
        ' counts.
        If Check_Picking_Etiquette Then picking_Etiquette_reussi = False
        For Each texte As Structures3D.struct_Ecriture In Structures3D.Ecriture_Array
            If texte.WriteType = eEcritureType.Info Then
                ' Info texts already hold pixel positions. The others are projected with Y and Z
                ' swapped, because model Z is drawn along the drawing Y axis, as in Camera_View.
                texte.Position2D = texte.Position3D
            Else
                texte.Position2D = Vector3.Project(New Vector3(texte.Position3D.X, texte.Position3D.Z, texte.Position3D.Y), vp, matrice_Projection, matrice_Camera, texte.transform)
            End If
            Dim taille As Rectangle = D3DEcriture.MeasureString(mySprite, texte.Texte, DrawTextFormat.None, texte.Couleur)
            ' The frame adds 2 px left and right and 1 px above and below: a 40×12 text at (100,
            ' 50) gets the rectangle (98, 49, 44, 14).
            texte.Cadre = New Rectangle(CInt(texte.Position2D.X) - 2, CInt(texte.Position2D.Y) - 1, taille.Width + 4, taille.Height + 2)
            ' Only labels of the type set in Picking_Mode whose frame contains the mouse are
            ' collected.
            If Check_Picking_Etiquette AndAlso texte.WriteType = Picking_Mode AndAlso Structures3D.Picking_Etiquette(mMousePictureBox_X, mMousePictureBox_Y, texte.Cadre) Then Etiquette_listSelection.Add(texte)
            Format_Ecriture(texte.WriteType, avecfond, avecCadre, couleur_cadre, couleur_cadrefond)
            draw_texte(avecCadre, avecfond, couleur_cadre, couleur_cadrefond, texte)
        Next
        If Etiquette_listSelection.Count > 0 Then
            ' After sorting, the first label wins. Val reads the leading number of its text, so
            ' "12" gives 12, and text that does not start with a digit gives 0.
            Etiquette_listSelection.Sort()
            Etiquette_trouve = CInt(Val(Etiquette_listSelection(0).Texte))
            picking_Etiquette_reussi = True
            Etiquette_listSelection.Clear()
        End If
        Structures3D.Ecriture_Array_Build = True
        mySprite.End()
        ' Runs after the labels, so each picking request lasts exactly one frame.
        Picking_Reset()
        Scene_End()
        'la sélection s'affiche dans la fenêtre des données
        If Barre_Selectionnee <> barre_vue Then
            barre_vue = Barre_Selectionnee
            Données_définition.Selectionne_IndexTableau(1) = barre_vue
        End If
        If Etiquette_Noeud_Selectionne <> noeud_vu Then
            noeud_vu = Etiquette_Noeud_Selectionne
            Données_définition.Selectionne_IndexTableau(0) = noeud_vu
        End If
    End Sub
    ''' <summary>
    ''' The model: bars in 3D or wireframe, deformed shape, supports, assemblies, releases,
    ''' plates, local axes, numbers, the load shown and the info lines.
    ''' </summary>
    Private Sub Dessin_Modele()
        ' Barre_Selectionnee holds a bar number; this gives its position in données_barres, which
        ' Ecriture_Texte_Info uses, with -1 meaning none.
        Barre_Selectionnee_Index = Solveur.récupération_Barre(Barre_Selectionnee)
        For i As Integer = 1 To nombre_barres
            ' Sets the shared noeud1 and noeud2 for bar i. A -1 at either end skips the bar
            ' entirely: no outline, deformed shape, markers or label.
            Solveur.récupération_noeuds_barre(i)
            If noeud1 = -1 Or noeud2 = -1 Then Continue For
            Dim n1 As structure_noeuds = données_noeuds(noeud1), n2 As structure_noeuds = données_noeuds(noeud2), b As structure_barres = données_barres(i)
            Dim p1 As New Vector3(n1.CoordX, n1.CoordY, n1.CoordZ), p2 As New Vector3(n2.CoordX, n2.CoordY, n2.CoordZ)
            If affichage_3D Then
                Structures3D.dessin_3d(i)
            Else
                ' In wireframe the selected bar is red and the others black. The bar number is
                ' compared, not the array index.
                Structures3D.Dessin_barre(p1, p2, IIf(b.Numero = Barre_Selectionnee, Color.Red, Color.Black).ToArgb)
            End If
            ' Drawn only after a calculation, and only when a load or combination is chosen; 0
            ' means none.
            If calcul_effectue And selection_index_cas_deformee >= 1 Then
                Dim d1 As structure_resultats_deplacements = resultats_deplacements(noeud1, selection_index_cas_deformee), d2 As structure_resultats_deplacements = resultats_deplacements(noeud2, selection_index_cas_deformee)
                ' Each end is moved by its displacement times zoom_deformee: a node at the origin
                ' with DZ = 2 and a zoom of 100 is drawn at Z = 200.
                Structures3D.Dessin_barre(p1 + zoom_deformee * New Vector3(d1.DX, d1.DY, d1.DZ), p2 + zoom_deformee * New Vector3(d2.DX, d2.DY, d2.DZ), Color.Magenta.ToArgb)
            End If
            ' u runs along the bar with length taille_blocage, so end markers sit that far inside
            ' each end: from (0,0,0) to (1000,0,0) with a size of 50 they sit at x = 50 and x =
            ' 950.
            Dim u As Vector3 = Vector3.Normalize(p2 - p1) * taille_blocage
            If affichage_assemblages Then
                ' Welds are orange and bolts grey. The last two arguments pass the bar and which
                ' end, 1 or 2.
                If b.type1 = SOUDURES Or b.type1 = BOULONS Then Structures3D.dessin_sphere(p1.X + u.X, p1.Y + u.Y, p1.Z + u.Z, taille_blocage / 2, IIf(b.type1 = SOUDURES, Color.Orange, Color.Gray).ToArgb, i, 1)
                If b.type2 = SOUDURES Or b.type2 = BOULONS Then Structures3D.dessin_sphere(p2.X - u.X, p2.Y - u.Y, p2.Z - u.Z, taille_blocage / 2, IIf(b.type2 = SOUDURES, Color.Orange, Color.Gray).ToArgb, i, 2)
            End If
            If affichage_relachements Then
                ' A Liaisons value starting with "Art" marks the first end and one ending with
                ' "Art" marks the second; "Art" alone matches both.
                If b.Liaisons.StartsWith("Art") Then Structures3D.dessin_sphere(p1.X + u.X, p1.Y + u.Y, p1.Z + u.Z, taille_blocage / 2, Color.White.ToArgb)
                If b.Liaisons.EndsWith("Art") Then Structures3D.dessin_sphere(p2.X - u.X, p2.Y - u.Y, p2.Z - u.Z, taille_blocage / 2, Color.White.ToArgb)
            End If
            If affichage_repere_local Then Structures3D.dessin_repere_local(i, matrice_World)
            If affichage_numero_barres Then ecriture_etiquette(b.Numero.ToString, (p1 + p2) * 0.5F, couleurText_barre, matrice_World, eEcritureType.Barre)
        Next
        For i As Integer = 1 To nombre_noeuds
            Dim n As structure_noeuds = données_noeuds(i)
            ' Fixed supports are drawn as a blue cube and pinned supports as a blue sphere, both
            ' centred on the node.
            If n.Appui = ENCASTREMENT Then Structures3D.dessin_cube(n.CoordX, n.CoordY, n.CoordZ, taille_blocage, Color.Blue.ToArgb)
            If n.Appui = ROTULE Then Structures3D.dessin_sphere(n.CoordX, n.CoordY, n.CoordZ, taille_blocage / 2, Color.Blue.ToArgb)
            ' A plate is drawn only when the node has a normale_platine.
            If affichage_platine And n.normale_platine <> "" Then Structures3D.dessin_platine(i)
            If affichage_numero_noeuds Then ecriture_etiquette(n.Numero.ToString, New Vector3(n.CoordX, n.CoordY, n.CoordZ), couleurText_noeud, matrice_World, eEcritureType.Noeud)
        Next
        ' Loads and info lines are added once per rebuild, after all the geometry.
        Structures3D.affichage_chargement()
        Ecriture_Texte_Info()
    End Sub
    Private Function ScanTouche(ByVal touche As Key) As Boolean
        Return Gestion_periph.ScanTouche(touche)
    End Function
    ''' <summary>
    ''' Preset views, looking at the centre of BoundingCube, model Z up (drawing Y). Reset fits
    ''' the model's nodes on the screen and shows the iso view.
    ''' </summary>
    Public Sub Camera_View(ByVal vue As eCameraView)
        ' The default up vector is drawing Y, which is model Z.
        Dim direction As Vector3, haut As New Vector3(0, 1, 0)
        If vue = eCameraView.Reset Then
            Structures3D.BoundingCube.Clear()
            For i As Integer = 1 To nombre_noeuds
                ' Nodes are taken with Y and Z swapped, so the cube is measured in drawing axes.
                Structures3D.BoundingCube.Analyse(New Vector3(données_noeuds(i).CoordX, données_noeuds(i).CoordZ, données_noeuds(i).CoordY))
            Next
            Camera_Distance = 10000
            ' Check_DistanceCam comes after the 10000 default is set.
            Check_DistanceCam()
            ' Fits 2.4 radii into the shorter side. A radius of 5000 with cells of 100 gives
            ' max(5000, 1000) = 5000, and on an 800×600 picture 2.4 × 5000 / 600 = 20 units per
            ' pixel. The 0.3 floor matches the wheel limit, and Max(1, …) avoids dividing by zero
            ' when the picture box has no size.
            Camera_Zoom = Max(0.3F, 2.4F * Max(Structures3D.BoundingCube.Radius, 10 * Plan_Taille_Case) / Max(1, Min(PictureBox_Render.Width, PictureBox_Render.Height)))
            ' A reset falls through to the iso view.
            vue = eCameraView.Iso
        End If
        Select Case vue
            Case eCameraView.Left
                direction = New Vector3(-1, 0, 0)
            Case eCameraView.right
                direction = New Vector3(1, 0, 0)
            Case eCameraView.Top
                direction = New Vector3(0, 1, 0)
                ' Looking straight down, Y cannot be the up vector, so drawing Z is used instead.
                haut = New Vector3(0, 0, 1)
            Case eCameraView.Down
                direction = New Vector3(0, -1, 0)
                haut = New Vector3(0, 0, 1)
            Case eCameraView.Front
                direction = New Vector3(0, 0, -1)
            Case eCameraView.Back
                direction = New Vector3(0, 0, 1)
            Case eCameraView.Iso
                ' Iso puts the eye on the +X side, above the model, toward drawing -Z.
                direction = New Vector3(1, 1, -1)
        End Select
        ' The eye is one unit from the centre. With an orthographic projection, distance does not
        ' change size, and the ±Camera_Distance depth range still covers the model.
        matrice_Camera = Matrix.LookAtLH(Structures3D.BoundingCube.Center + direction, Structures3D.BoundingCube.Center, haut)
        changement_rendu_graphique = True
    End Sub
    ''' <summary>
    ''' Selections, picking, load and deformed shape shown, and edit mode back to their start.
    ''' </summary>
    Public Sub Reset_Variable()
        ' Sets -1 for no node and no label, and 0 for no bar request or chosen load.
        ' Barre_Selectionnee itself is left as it is.
        Structures3D.Efface_Selection()
        Noeud_Selectionne = -1
        Etiquette_trouve = -1
        mSelect_Barre = 0
        Check_Picking_Barre = False
        picking_barre_reussi = False
        Check_Picking_Etiquette = False
        picking_Etiquette_reussi = False
        numero_chargement = 0
        selection_index_cas_deformee = 0
        Mode_Edition_Actif = False
        Mode_Edition = eEditionMode.Plan
        changement_rendu_graphique = True
    End Sub
#End Region

#Region "RENDU"
    Private Sub Scene_Begin()
        ' mElapsedTime is the number of milliseconds since the previous frame began.
        mElapsedTime_Transfere = TimeWatch.ElapsedMilliseconds
        mElapsedTime = mElapsedTime_Transfere - mElapsedTime_Previous
        mElapsedTime_Previous = mElapsedTime_Transfere

        ' Frames are counted once per drawn frame, before BeginScene.
        If mDisplayFPS Then Compute_FrameRate()

        DirectX9.BeginScene()
    End Sub
    Private Sub Scene_End()
        DirectX9.EndScene()
        DirectX9.Present()


        ' The frame rate is written to the window title on every frame while it is enabled.
        If mDisplayFPS Then
            Me.Text = FrameRate & "fps"
        End If

    End Sub
    Private Sub Ecriture_Texte_Info()
#Region "Affichage D'infos 2D (écriture directe sur l'image redendu 3D)"

        If calcul_effectue And selection_index_cas_deformee >= 1 Then
            ' An index up to nombre_charges is a load; above that it is a combination: with 3
            ' loads, index 5 is combination 2.
            If selection_index_cas_deformee <= nombre_charges Then
                Structures3D.Ecriture(AFFICHAGE_DEFORMEE_CHARGEMENT & données_charges(selection_index_cas_deformee).Numero.ToString & ZOOM_X & zoom_deformee.ToString, 10, DirectX9.Viewport.Height - 60, Color.Black, eEcritureType.Info)
            End If
            If selection_index_cas_deformee > nombre_charges Then
                Structures3D.Ecriture(AFFICHAGE_DEFORMEE_COMBINAISON & données_combis(selection_index_cas_deformee - nombre_charges, 1).ToString & ZOOM_X & zoom_deformee.ToString, 10, DirectX9.Viewport.Height - 60, Color.Black, eEcritureType.Info)
            End If
        End If

        Dim BarreTemp As structure_barres
        ' Bar details show only when no node is selected. An index past the end of données_barres,
        ' after bars were removed, is cleared instead of being read.
        If Noeud_Selectionne = -1 And Barre_Selectionnee_Index <> -1 Then
            If Barre_Selectionnee_Index < données_barres.Length Then
                BarreTemp = données_barres(Barre_Selectionnee_Index)
                ' CInt rounds the length to the nearest integer, halves to even: 2500.5 gives
                ' 2500.
                Structures3D.Ecriture(BARRE & Barre_Selectionnee.ToString & DOUBLE_DOT & BarreTemp.Profilé & DOUBLE_SPACE & CInt(BarreTemp.longueur).ToString & MM, 10, DirectX9.Viewport.Height - 80, Color.Black, eEcritureType.Info)
            Else
                Barre_Selectionnee_Index = -1
            End If
        End If

        If Mode_Edition_Actif Then
            If Mode_Edition = eEditionMode.Noeud_Ajouter Then
                Structures3D.Ecriture("Appuyer sur CTRL + Clique Gauche de la souris pour ajouter un noeud", 0, 0, Color.Black, eEcritureType.Info)
            ElseIf Mode_Edition = eEditionMode.Barre_Ajouter Then
                Structures3D.Ecriture("Selectionner deux noeuds avec CTRL + Clique Gauche pour ajouter une barre", 0, 0, Color.Black, eEcritureType.Info)
            End If
        End If

#End Region
    End Sub
    ''' <summary>
    ''' Shows the coordinate box in the three placing modes; the cursor sphere is hidden while the
    ''' camera moves. The grid is drawn in plane mode and in those three modes.
    ''' </summary>
    Private Sub Rendu_Outil_Edition()
        If Mode_Edition_Actif = False Then Exit Sub

        If Mode_Edition = eEditionMode.Noeud_Ajouter Or Mode_Edition = eEditionMode.Noeud_Deplacer _
        Or Mode_Edition = eEditionMode.Barre_Deplacer Then
            GroupBox_Coordonnee.Visible = True
            If Not Camera_Mouvement Then Rendu_Selection_Mesh(Selection_Mesh_Position)
        Else
            GroupBox_Coordonnee.Visible = False
        End If

        If Mode_Edition = eEditionMode.Noeud_Ajouter Or Mode_Edition = eEditionMode.Noeud_Deplacer _
        Or Mode_Edition = eEditionMode.Plan Or Mode_Edition = eEditionMode.Barre_Deplacer Then Rendu_Grille()

    End Sub
    Private Sub Rendu_Repère_Local()

        ' The depth test is off so the global axes stay visible in front of the model; it is
        ' turned back on at the end.
        DirectX9.RenderState.ZBufferEnable = False

        'calcul de la longueur à l'écran
        essai1.X = 0 : essai1.Y = 0 : essai1.Z = 0
        essai2.X = presentParams.BackBufferWidth : essai2.Y = presentParams.BackBufferHeight : essai2.Z = 0
        essai1.Unproject(DirectX9.Viewport, matrice_Projection, matrice_Camera, Matrix.Identity)
        essai2.Unproject(DirectX9.Viewport, matrice_Projection, matrice_Camera, Matrix.Identity)
        ' The axes are one twentieth of the screen diagonal in world units: at zoom 2, an 800×600
        ' screen has a 1000 px diagonal, which gives 2000 units and axes of 100. They therefore
        ' keep the same size on screen whatever the zoom.
        longueur_ecran = CSng(Sqrt(Pow((essai2.X - essai1.X), 2) + Pow((essai2.Y - essai1.Y), 2) + Pow((essai2.Z - essai1.Z), 2)) / 20)

        Structures3D.Dessin_Repere_Global(longueur_ecran)
        'affichage d'étiquette d'axes
        ecriture_etiquette("X", vecteur, Color.Red, matrice_World, eEcritureType.coord)
        ecriture_etiquette("Y", vecteur, Color.Green, matrice_World, eEcritureType.coord)
        ecriture_etiquette("Z", vecteur, Color.Blue, matrice_World, eEcritureType.coord)

        DirectX9.RenderState.ZBufferEnable = True

    End Sub
    ''' <summary>
    ''' On a bar-picking frame, the first hit after sorting wins. In multi-select, the current
    ''' single selection and the hit both go into the multi list and the single selection is
    ''' dropped; otherwise the hit becomes the selection and its array index is looked up. A frame
    ''' with no hit clears the selection.
    ''' </summary>
    Private Sub Picking_Check()
        '----------------------------------'
        '-------- SELECTION BARRE ---------'
        '----------------------------------'

        If Check_Picking_Barre Then
            If picking_barre_reussi = True Then 'Sélectionner une des barre trouvé
                Structures3D.Selection_Picking_Barre.Sort()
                If MultiSelection_Actif Then
                    If Barre_Selectionnee <> -1 Then Structures3D.AddTo_Selection_Barre(Barre_Selectionnee)
                    Structures3D.AddTo_Selection_Barre(Structures3D.Selection_Picking_Barre(0).Index)
                    Barre_Selectionnee = -1
                    Barre_Selectionnee_Index = -1
                Else
                    Barre_Selectionnee = Structures3D.Selection_Picking_Barre(0).Index
                    Barre_Selectionnee_Index = Solveur.récupération_Barre(Barre_Selectionnee)
                End If
            Else
                Barre_Selectionnee = -1 : Barre_Selectionnee_Index = -1
            End If
            ' Emptied so the candidates from this frame do not carry over into the next picking
            ' frame.
            Structures3D.Selection_Picking_Barre.Clear()
        End If

    End Sub
    ''' <summary>
    ''' Ends the one-frame picking requests. A label frame without a hit forgets the last label
    ''' found. A bar frame asks for a rebuild so the new selection is drawn.
    ''' </summary>
    Private Sub Picking_Reset()
        '----------------------------------'
        '-------- SELECTION BARRE ---------'
        '----------------------------------'

        'RESET PICKING ETIQUETTE
        If Check_Picking_Etiquette Then
            If Not picking_Etiquette_reussi Then
                Etiquette_trouve = -1
            End If
            Check_Picking_Etiquette = False
        End If

        'reset picking barre
        If Check_Picking_Barre Then
            Check_Picking_Barre = False
            picking_barre_reussi = False
            changement_rendu_graphique = True
        End If
    End Sub
    ''' <summary>
    ''' Counts frames and stores the count at each 1000 ms boundary: 58 frames before the mark gives
    ''' FrameRate 58. The frame that crosses the mark is counted as the first of the next second.
    ''' </summary>
    Private Sub Compute_FrameRate()
        'si une seconde s'est écoulé depuis le précédent calcul
        If TimeWatch.ElapsedMilliseconds - FrameRate_LastTick >= 1000 Then
            FrameRate = FrameRate_Draw 'enregistre le nombre de fps
            FrameRate_Draw = 0 'remet à zero le nombre de frame/s à zéro
            FrameRate_LastTick = TimeWatch.ElapsedMilliseconds 'redéfini le temps de départ
        End If
        FrameRate_Draw += 1 'incrémente le compteur de frames
    End Sub
#End Region

#Region "ARRETER/ RELANCER BOUCLE"
    ''' <summary>
    ''' Sets the pause request and pumps messages until a tick answers through mBoucle_Arreter. The
    ''' tick runs on this same UI thread, so without DoEvents the wait would never end. It returns
    ''' at once when rendering is off, because a tick would then turn the timer off instead of
    ''' answering.
    ''' </summary>
    Public Sub Arreter_Boucle()
        If mCanRender = False Then Exit Sub
        SyncLock myLock
            arret_boucle_graphique = True
            While mBoucle_Arreter = False
                Application.DoEvents()
            End While
        End SyncLock
    End Sub
    ''' <summary>
    ''' Clears the pause request; the next tick draws a frame and sets mBoucle_Arreter back to
    ''' False. The timer's enabled state is not changed here.
    ''' </summary>
    Public Sub Lancer_Boucle()
        SyncLock myLock
            arret_boucle_graphique = False
            Me.Invalidate()
        End SyncLock
    End Sub
#End Region

    Private Sub Rendu_Selection_Mesh(ByVal position As Vector3)

        ' The coordinates are shown with Y and Z swapped back to model axes.
        Label_Coordonnee.Text = "X: " & position.X.ToString & " Y: " & position.Z.ToString & " Z: " & position.Y.ToString

        Set_MatrixWorld(Selection_Mesh_Matrice, position, New Vector3(Selection_Mesh_ScaleFactor, Selection_Mesh_ScaleFactor, _
        Selection_Mesh_ScaleFactor), New Vector3(0, 0, 0))
        DirectX9.Transform.World = Selection_Mesh_Matrice
        ' The colour texture is bound only for the sphere and unbound afterwards, so the lines and
        ' the grid are not tinted.
        DirectX9.SetTexture(0, Selection_Mesh_TextureColor)
        Selection_Mesh.DrawSubset(0)
        DirectX9.SetTexture(0, Nothing)

        ' The Z and X lines span ±Plan_Taille in absolute terms, while the Y line is centred on
        ' the cursor.
        Selection_Line(0).Position = New Vector3(position.X, position.Y, -Plan_Taille)
        Selection_Line(1).Position = New Vector3(position.X, position.Y, Plan_Taille)
        ' AxeRouge index 0 colours the X line, 1 the Y line and 2 the Z line: red when set, cyan
        ' otherwise.
        If Selection_Mesh_AxeRouge(2) Then
            Selection_Line(0).Color = Red.ToArgb : Selection_Line(1).Color = Red.ToArgb
        Else
            Selection_Line(0).Color = Cyan.ToArgb : Selection_Line(1).Color = Cyan.ToArgb
        End If

        Selection_Line(2).Position = New Vector3(position.X, position.Y - Plan_Taille, position.Z)
        Selection_Line(3).Position = New Vector3(position.X, position.Y + Plan_Taille, position.Z)
        If Selection_Mesh_AxeRouge(1) Then
            Selection_Line(2).Color = Red.ToArgb : Selection_Line(3).Color = Red.ToArgb
        Else
            Selection_Line(2).Color = Cyan.ToArgb : Selection_Line(3).Color = Cyan.ToArgb
        End If

        Selection_Line(4).Position = New Vector3(-Plan_Taille, position.Y, position.Z)
        Selection_Line(5).Position = New Vector3(Plan_Taille, position.Y, position.Z)
        If Selection_Mesh_AxeRouge(0) Then
            Selection_Line(4).Color = Red.ToArgb : Selection_Line(5).Color = Red.ToArgb
        Else
            Selection_Line(4).Color = Cyan.ToArgb : Selection_Line(5).Color = Cyan.ToArgb
        End If

        DirectX9.Transform.World = Matrix.Identity
        DirectX9.VertexFormat = CustomVertex.PositionColored.Format
        ' Six vertices make three separate lines in world coordinates, hence the identity world
        ' matrix.
        DirectX9.DrawUserPrimitives(PrimitiveType.LineList, 3, Selection_Line)

        ' The flags are cleared after each drawing, so an axis is red only on frames where its
        ' flag was set again before this call.
        Selection_Mesh_AxeRouge(0) = False : Selection_Mesh_AxeRouge(1) = False : Selection_Mesh_AxeRouge(2) = False

    End Sub
    ''' <summary>
    ''' When the plane is raised, a violet line joins the plane position (Y and Z swapped) to
    ''' Plan_Milieu() - Plan_Position + that point. A position of (1,2,3) and a centre of (5,5,5)
    ''' give a line from (1,3,2) to (5,6,4). The plane is then drawn translucent.
    ''' </summary>
    Private Sub Rendu_Grille()

        DirectX9.Transform.World = Matrix.Identity

        'POINTILLE LINIAIRE
        If Plan_Hauteur <> 0 Then
            DirectX9.VertexFormat = CustomVertex.PositionColored.Format
            Dim VecteurTempo(1) As CustomVertex.PositionColored
            VecteurTempo(0).Position = New Vector3(Plan_Position.X, Plan_Position.Z, Plan_Position.Y)
            Dim temp_vecteur As Vector3 = Plan_Milieu() - Plan_Position + VecteurTempo(0).Position
            VecteurTempo(1).Position = New Vector3(temp_vecteur.X, temp_vecteur.Y, temp_vecteur.Z)
            VecteurTempo(0).Color = Violet.ToArgb
            VecteurTempo(1).Color = Violet.ToArgb
            DirectX9.DrawUserPrimitives(PrimitiveType.LineList, 1, VecteurTempo)
        End If

        'PLAN Rendu
        Alpha_Bend(BlendOperation.Add, Blend.SourceAlpha, Blend.InvSourceAlpha, True)

        DirectX9.VertexFormat = CustomVertex.PositionTextured.Format

        ' A separate texture marks the plane while Plan_Move is set.
        If Plan_Move Then
            DirectX9.SetTexture(0, texture_grille_Move)
        Else
            DirectX9.SetTexture(0, texture_grille)
        End If

        ' Two triangles fan out from the first corner to cover the four vertices.
        DirectX9.DrawUserPrimitives(PrimitiveType.TriangleFan, 2, Plan_Grille)

        DirectX9.SetTexture(0, Nothing)

        Alpha_Bend(BlendOperation.Add, Blend.SourceAlpha, Blend.InvSourceAlpha, False)

    End Sub
    ''' <summary>
    ''' Adds grid lines at Z = 0 every 50 units from -1000 to 1000. The line calls sit in the inner
    ''' loop, so the 41 × 41 passes add 3362 lines to the line buffer.
    ''' </summary>
    Private Sub Rendu_Grille_OLD()

        Dim min, max As Vector3
        min = New Vector3(-1000.0F, -1000.0F, -1000.0F)
        max = New Vector3(+1000.0F, +1000.0F, +1000.0F)

        Dim intervale As Integer = 50 'dimension d'une case

        'Rendu des lignes
        For x As Integer = CInt(min.X) To CInt(max.X) Step intervale
            For y As Integer = CInt(min.Y) To CInt(max.Y) Step intervale
                Structures3D.Dessin_barre(x, min.Y, 0, x, max.Y, 0, -1)
                Structures3D.Dessin_barre(min.X, y, 0, max.X, y, 0, -1)
            Next
        Next

    End Sub

#Region "Saisie utilisateur"
    Private Sub saisie_utilisateur()
#Region "SAISIE UTILISATEUR GENERAL"
        'pas de saisie quand on n'est pas sur la feuille graphique
        If System.Windows.Forms.Form.ActiveForm IsNot m_Accueil Then Exit Sub

        'pas de saisie si on est en dehors de la zone 3D
        If mCanMove = False Then Exit Sub

        'gestion des mouvements de caméra
        Camera_Mouvement = False

        'déplacement par la souris
        If clickleft = True And deplacement_fenetre = False And Gestion_periph.NoKey Then
            ' A left drag with no key held rotates the world about its origin before the view:
            ' mousex turns it about drawing Y by mousex/5 degrees (10 units give 2°), and mousey
            ' tilts it about the screen-horizontal vector.
            matrice_Camera = Matrix.Multiply(Matrix.RotationY(CSng(-mousex / 5 * Math.PI / 180)), matrice_Camera)
            matrice_Camera = Matrix.Multiply(Matrix.RotationAxis(horiz2 - horiz1, CSng(-mousey / 5 * Math.PI / 180)), matrice_Camera)
            Camera_Mouvement = True
        End If
        'translation par le clique droit de la souris
        If clickright = True Then
            ' Pans by deplacement_camera/5000 of the 50-pixel screen vectors per mouse unit: at
            ' 100, each unit moves the view 1 pixel.
            matrice_Camera = Matrix.Multiply(Matrix.Translation(deplacement_camera / 5000 * mousex * (horiz2 - horiz1)), matrice_Camera)
            matrice_Camera = Matrix.Multiply(Matrix.Translation(deplacement_camera / 5000 * mousey * (vert2 - vert1)), matrice_Camera)
            Camera_Mouvement = True
        End If

#Region "Mode sans edition"
        If Mode_Edition_Actif = False Then
            ' On Ctrl+click, a bar label found by the label picking of the previous frame selects
            ' that bar directly; otherwise bar picking by geometry is asked for this frame.
            If Gestion_periph.ScanTouche(Key.LeftControl) And clickleft_Pressed = True Then
                Structures3D.Selection_Picking_Barre.Clear()
                changement_rendu_graphique = True
                'Sélection (multiple) d'une barre par cliquage
                If Etiquette_trouve <> -1 AndAlso picking_Etiquette_reussi = True Then
                    Selectionne_barre = Etiquette_trouve
                    picking_Etiquette_reussi = False
                Else
                    Check_Picking_Barre = True
                End If
                picking_Etiquette_reussi = False
            End If
            ' Holding Ctrl keeps bar-label picking on every frame, so Etiquette_trouve is ready
            ' when the click comes.
            If Gestion_periph.ScanTouche(Key.LeftControl) Then
                Check_Picking_Etiquette = True
                Picking_Mode = eEcritureType.Barre
            End If
        Else
#End Region

#Region "Mode édition"

            'SELECTION MODE EDITION
            If Gestion_periph.Key_Pressed(Key.F1) Then
                Definir_Mode_Edition = eEditionMode.Plan
            ElseIf Gestion_periph.Key_Pressed(Key.F2) Then
                Definir_Mode_Edition = eEditionMode.Noeud
            ElseIf Gestion_periph.Key_Pressed(Key.F3) Then
                Definir_Mode_Edition = eEditionMode.Barre
            End If

            ' Escape leaves an add or move sub-mode and goes back to its parent node or bar mode.
            If Gestion_periph.Key_Pressed(Key.Escape) Then
                If Definir_Mode_Edition = eEditionMode.Barre_Ajouter Or Definir_Mode_Edition = eEditionMode.Barre_Deplacer Then
                    Definir_Mode_Edition = eEditionMode.Barre
                ElseIf Definir_Mode_Edition = eEditionMode.Noeud_Ajouter Or Definir_Mode_Edition = eEditionMode.Noeud_Deplacer Then
                    Definir_Mode_Edition = eEditionMode.Noeud
                End If
            End If
#End Region

#Region "SAISIE UTILISATEUR EN MODE EDITION"
            'SAISIE EN MODE EDITION
            'suivant le mode on appel la méthode correspondante pour gérer la saisie utilisateur spécifique
            If Mode_Edition = eEditionMode.Plan Then
                saisie_Mode_Plan()
            ElseIf Mode_Edition = eEditionMode.Noeud_Ajouter Then
                saisie_Mode_Noeud_Ajouter()
            ElseIf Mode_Edition = eEditionMode.Noeud_Deplacer Then
                saisie_Mode_Noeud_Deplacer()
            ElseIf Mode_Edition = eEditionMode.Noeud Then
                Saisie_Mode_Noeuds()
            ElseIf Mode_Edition = eEditionMode.Barre Then
                saisie_Mode_Barres()
            ElseIf Mode_Edition = eEditionMode.Barre_Ajouter Then
                saisie_Mode_Barres_Ajouter()
            ElseIf Mode_Edition = eEditionMode.Barre_Deplacer Then
                saisie_Mode_Barres_Deplacer()
            End If
#End Region
        End If

        'ZOOM LINEAIRE suivant la molette de la souris
        If mousez < 0 Then
            ' Each wheel step changes the zoom by 7.5 %: 4 becomes 3.7 or 4.3. Lower means more
            ' magnified, because the zoom is units per pixel.
            Camera_Zoom -= 0.3F * (Camera_Zoom / 4)
        End If
        If mousez > 0 Then
            Camera_Zoom += 0.3F * (Camera_Zoom / 4)
        End If
        ' The floor keeps the zoom positive and stops magnification at 0.3 units per pixel.
        If Camera_Zoom < 0.3 Then Camera_Zoom = 0.3F

        'ETIQUETTES DES CHARGEMENTS (touche E)
        If Gestion_periph.Key_Pressed(Key.E) Then
            ' E switches the load labels on and off and asks for a rebuild so the change shows.
            etiquette_chargements = IIf(etiquette_chargements = False, True, False)
            changement_rendu_graphique = True
        End If
#End Region

    End Sub
#End Region

End Class
