' Drives the editing side of the Direct3D view: it switches between no editing, the grid plane,
' nodes and bars with their add, move and duplicate sub-modes, moves the grid plane, deletes
' selected items, and rebuilds or releases DirectX resources. Tab and checkbox handlers all go
' through Definir_Mode_Edition, which stores Variables.Mode_Edition, keeps the tabs and toggle
' boxes in step and sets Variables.changement_rendu_graphique so the view redraws. A selection is
' held both as a single index, where -1 means none, and as the SelectionMultiple_Noeud and
' SelectionMultiple_Barre lists, and the delete, move and duplicate actions read both. The move
' and duplicate boxes open Graphique_Coordonnee, and Selection_Valide_Coordonnée applies a
' validated vector according to the mode current at that moment. Closing the form stops rendering,
' waits for Timer_Boucle to be disabled, then releases resources in Dispose_DirectX.
Option Strict On
Option Explicit On
Imports System.Math
Imports Microsoft.DirectX
Imports Microsoft.DirectX.Direct3D
Imports System.Threading
Imports System.Drawing
Imports System.Windows.Forms
Partial Public Class Graphique
    Inherits System.Windows.Forms.Form

    'Variable de capture du périphérique

    Enum eEditionMode
        ''' <summary>
        ''' Pages 0, 1 and 2 of TabControl_Edition map straight onto Plan, Noeud and Barre by cast;
        ''' the sub-modes keep their family in the units digit (1 node, 2 bar) and add 10 for
        ''' adding, 100 for moving and 110 for duplicating.
        ''' </summary>
        Aucun = -1
        Plan = 0
        Noeud = 1
        Noeud_Ajouter = 11
        Noeud_Deplacer = 101
        Barre = 2
        Barre_Ajouter = 12
        Barre_Deplacer = 102
        Barre_Dupliquer = 112
    End Enum

    Enum eEcritureType
        None = 0
        Noeud = 1
        Barre = 2
        deformee = 3
        effort = 4
        moment = 5
        repere_local = 6
        coord = 7
        Info = 8
    End Enum
    Enum eCameraView
        Left = 0
        right = 1
        Top = 2
        Down = 3
        Front = 4
        Back = 5
        Iso = 6
        Reset = 7
    End Enum


    'test device
    Private Function TestCooperativeLevel() As Boolean
        ' While OnResetDevice is set the device is not queried at all and the caller is told it
        ' cannot render.
        If OnResetDevice Then Return False

        Dim hr As Integer

        DirectX9.CheckCooperativeLevel(hr)

        ' 0 means the device is usable; any code not listed leaves the Select without a Return, so
        ' the function yields its default False.
        Select Case hr
            Case 0
                Return True
            Case Direct3D.ResultCode.DeviceLost
                ' The device is lost and cannot be reset yet; sleeping 100 ms keeps repeated
                ' checks from spinning at full speed.
                Thread.Sleep(100)
                Return False
            ' The device can be reset now, so Reset_Device runs here, but False is still returned
            ' and rendering waits for the next check.
            Case Direct3D.ResultCode.DeviceNotReset
                ' device lost and available
                Reset_Device()
                Return False
        End Select
    End Function

    'Timer management multi-thread
    'Le Timer est géré par le plus prioritaire processus
    'il faut donc utiliser une méthode pour calculer
    'le temps écoulé depuis la dernière boucle
    Public ReadOnly Property ElapsedTime() As Long
        Get
            ElapsedTime = mElapsedTime
        End Get
    End Property
    Public ReadOnly Property DeltaTime() As Single
        Get
            ' Scales the raw elapsed count by 0.001, so an mElapsedTime of 250 gives 0.25.
            DeltaTime = CSng(CSng(mElapsedTime) * 0.001)
        End Get
    End Property
    Public ReadOnly Property Need_Update() As Boolean
        Get
            Need_Update = mNeed_Update
        End Get
    End Property
    Public WriteOnly Property Selectionne_barre() As Integer
        Set(ByVal Value As Integer)
            mSelect_Barre = Value
            ' Only -1 also clears the shared bar selection and its index; any other value updates
            ' mSelect_Barre alone.
            If Value = -1 Then
                Variables.Barre_Selectionnee = -1
                Variables.Barre_Selectionnee_Index = -1
            End If
        End Set
    End Property

    Public Sub Police_Ecriture(ByVal Size As Integer)
        ' The render loop is told to pause while D3DEcriture is replaced, and is released once the
        ' new font is ready and a redraw is flagged.
        arret_boucle_graphique = True

        ' Size is read as pixels, not points.
        Dim mfont As New System.Drawing.Font(System.Drawing.FontFamily.GenericSansSerif.Name, CSng(Size), FontStyle.Regular, GraphicsUnit.Pixel, CType(255, Byte), False)
        ' The old Direct3D font is disposed before the reference is replaced, so its device
        ' resources are not left behind.
        If Not D3DEcriture Is Nothing Then D3DEcriture.Dispose()
        D3DEcriture = Nothing
        D3DEcriture = New Direct3D.Font(DirectX9, mfont)
        ' The GDI font is disposed once the Direct3D font has been built from it.
        mfont.Dispose()
        ' Character codes 0 to 255 are loaded up front, so text in that range needs no glyph
        ' creation when it is drawn.
        D3DEcriture.PreloadCharacters(0, 255)
        changement_rendu_graphique = True
        arret_boucle_graphique = False
    End Sub
    Public ReadOnly Property DirectX_Initialisé() As Boolean
        Get
            ' Reads False both before the device exists and after Dispose_DirectX has set DirectX9
            ' to Nothing.
            If Not DirectX9 Is Nothing Then
                Return True
            Else
                Return False
            End If
        End Get
    End Property
    Private Sub Incremente_Position_Plan(ByVal direction As Single)
        Dim Test_Dim As Vector3
        Dim Vect_Deplacement As Vector3
        Dim iSigne As Integer
        Dim i As Integer
        Dim Direction_Carre As Vector3
        ' Plan_Axe 0, 1 and 2 select the X, Y and Z unit vectors; any other value leaves
        ' Direction_Carre at zero and the grid does not move.
        Select Case Plan_Axe
            Case 0
                Direction_Carre = New Vector3(1, 0, 0)
            Case 1
                Direction_Carre = New Vector3(0, 1, 0)
            Case 2
                Direction_Carre = New Vector3(0, 0, 1)
        End Select

        ' One step is one grid cell along the plane's normal, and direction gives the count and
        ' sign: with a cell size of 5 and a direction of -1 the shift is -5.
        Vect_Deplacement = Direction_Carre * Plan_Taille_Case
        For i = 0 To 3
            ' Each of the four corners of Plan_Grille is shifted and then snapped back onto the
            ' grid through ToGrid.
            Plan_Grille(i).Position = ToGrid(Plan_Grille(i).Position + Vect_Deplacement * direction)

        Next
        ' The label shows the distance from Plan_Position to Plan_Milieu, which depends on
        ' Plan_Hauteur rather than on the corners just moved. Example: Plan_Axe 2, cell 5 and
        ' Plan_Hauteur -2 give an offset of (0,0,-10), a length of 10 and a label of -10.
        Test_Dim = Plan_Milieu() - Plan_Position
        Plan_Hauteur_x_Case = Test_Dim.Length
        iSigne = 1
        ' A length is never negative, so the sign is recovered from the offset: any negative
        ' component makes it -1.
        If Test_Dim.X < 0 Or Test_Dim.Y < 0 Or Test_Dim.Z < 0 Then iSigne = -1
        Label_Plan_Hauteur.Text = (Plan_Hauteur_x_Case * iSigne).ToString
    End Sub
    Private Function Plan_Milieu() As Vector3

        Dim Vect_fleche As Vector3
        Select Case Plan_Axe
            Case 0
                Vect_fleche = New Vector3(1, 0, 0)
            Case 1
                Vect_fleche = New Vector3(0, 1, 0)
            Case 2
                Vect_fleche = New Vector3(0, 0, 1)
        End Select
        ' The plane's middle sits Plan_Hauteur cells from Plan_Position along the axis:
        ' Plan_Position (1,0,0), Plan_Axe 0, cell 2 and Plan_Hauteur 3 give (7,0,0).
        Vect_fleche *= Plan_Taille_Case
        Plan_Milieu = Plan_Position + (Vect_fleche * Plan_Hauteur)
    End Function

    Public Property Definir_Mode_Edition() As eEditionMode
        Get
            Return Variables.Mode_Edition
        End Get
        Set(ByVal Value As eEditionMode)
            Variables.Mode_Edition = Value
            ' Every mode starts from the arrow cursor; only the add modes and the node-move mode
            ' switch it to a cross below.
            PictureBox_Render.Cursor = Cursors.Arrow
            ' Each toggle box that does not belong to the new mode is unchecked; unchecking raises
            ' its CheckedChanged handler, which sets this property again before the rest of this
            ' setter runs.
            If Variables.Mode_Edition <> eEditionMode.Noeud_Deplacer Then
                If CheckBox_Deplacer_Noeud.Checked Then CheckBox_Deplacer_Noeud.Checked = False
            End If
            If Variables.Mode_Edition <> eEditionMode.Noeud_Ajouter Then
                If CheckBox_Ajouter_Noeud.Checked Then CheckBox_Ajouter_Noeud.Checked = False
            End If
            If Variables.Mode_Edition <> eEditionMode.Barre_Ajouter Then
                If CheckBox_Lier_Noeuds.Checked Then CheckBox_Lier_Noeuds.Checked = False
            End If
            ' Menu page 1 is editing and page 0 is not; edit page 0 is the plane, 1 is nodes and 2
            ' is bars. Moving a tab control to another page raises the tab handlers below, which
            ' also set this property.
            Select Case Value 'choix dispo pour le mode de travail

                'Mode aucun
                Case eEditionMode.Aucun
                    TabControl_Menu.SelectedIndex = 0

                    ' Number labels follow the mode: both in Aucun, only node numbers in plane and
                    ' node modes and while linking nodes into bars, and only bar numbers in Barre
                    ' and Barre_Dupliquer.
                    affichage_numero_noeuds = True
                    affichage_numero_barres = True
                    Variables.changement_rendu_graphique = True
                Case eEditionMode.Plan
                    TabControl_Menu.SelectedIndex = 1
                    TabControl_Edition.SelectedIndex = 0

                    affichage_numero_noeuds = True
                    affichage_numero_barres = False
                    Variables.changement_rendu_graphique = True
                Case eEditionMode.Noeud
                    TabControl_Menu.SelectedIndex = 1
                    TabControl_Edition.SelectedIndex = 1

                    affichage_numero_noeuds = True
                    affichage_numero_barres = False
                    Variables.changement_rendu_graphique = True

                    ' Données_définition.TabControl1 follows the family: page 0 for the node modes
                    ' and page 1 for the bar modes.
                    Données_définition.TabControl1.SelectedIndex = 0
                Case eEditionMode.Barre
                    TabControl_Menu.SelectedIndex = 1
                    TabControl_Edition.SelectedIndex = 2

                    affichage_numero_noeuds = False
                    affichage_numero_barres = True
                    Variables.changement_rendu_graphique = True

                    Données_définition.TabControl1.SelectedIndex = 1
                Case eEditionMode.Barre_Ajouter '(dessiner barre)
                    TabControl_Menu.SelectedIndex = 1
                    TabControl_Edition.SelectedIndex = 2

                    affichage_numero_noeuds = True
                    affichage_numero_barres = False
                    Variables.changement_rendu_graphique = True

                    PictureBox_Render.Cursor = Cursors.Cross
                    Données_définition.TabControl1.SelectedIndex = 1
                Case eEditionMode.Barre_Dupliquer 'duplique une barre
                    TabControl_Menu.SelectedIndex = 1
                    TabControl_Edition.SelectedIndex = 2

                    affichage_numero_noeuds = False
                    affichage_numero_barres = True
                    Variables.changement_rendu_graphique = True

                    Données_définition.TabControl1.SelectedIndex = 1
                Case eEditionMode.Noeud_Ajouter 'dessine un ou plusieurs noeud
                    TabControl_Menu.SelectedIndex = 1
                    TabControl_Edition.SelectedIndex = 1

                    affichage_numero_noeuds = True
                    affichage_numero_barres = False
                    Variables.changement_rendu_graphique = True

                    PictureBox_Render.Cursor = Cursors.Cross
                    Données_définition.TabControl1.SelectedIndex = 0
                Case eEditionMode.Noeud_Deplacer
                    TabControl_Menu.SelectedIndex = 1
                    TabControl_Edition.SelectedIndex = 1

                    affichage_numero_noeuds = True
                    affichage_numero_barres = False
                    Variables.changement_rendu_graphique = True

                    PictureBox_Render.Cursor = Cursors.Cross
                    Données_définition.TabControl1.SelectedIndex = 0
                ' Barre_Deplacer has no case, so it only gets the cursor and toggle-box handling
                ' above.
                Case Else
            End Select
        End Set
    End Property
    Public Sub Selection_Valide_Coordonnée(ByVal Valide As Integer, ByVal Vecteur As Vector3)
        ' Any value other than 1 means the entry was not validated, and nothing is changed.
        If Valide <> 1 Then Exit Sub
        ' Barre is accepted as well as Barre_Deplacer because the move box resets the mode to
        ' Barre right after opening Graphique_Coordonnee; the same holds for Noeud below.
        If (Variables.Mode_Edition = eEditionMode.Barre_Deplacer) Or (Variables.Mode_Edition = eEditionMode.Barre) Then
            If Variables.Barre_Selectionnee <> -1 Then
                Données_définition.Deplace_Barre(Vecteur.X, Vecteur.Y, Vecteur.Z, Variables.Barre_Selectionnee, True)
            End If
            ' The single selection and every bar in the multiple selection each get the same
            ' displacement vector.
            If SelectionMultiple_Barre.Count > 0 Then
                Dim selection As struct_List_Selection
                For Each selection In SelectionMultiple_Barre
                    Données_définition.Deplace_Barre(Vecteur.X, Vecteur.Y, Vecteur.Z, selection.Index, True)
                Next
            End If
        ElseIf (Variables.Mode_Edition = eEditionMode.Noeud_Deplacer) Or (Variables.Mode_Edition = eEditionMode.Noeud) Then
            If Variables.Etiquette_Noeud_Selectionne <> -1 Then
                Données_définition.Deplace_Noeud(Vecteur.X, Vecteur.Y, Vecteur.Z, Variables.Etiquette_Noeud_Selectionne, True)
            End If
            If SelectionMultiple_Noeud.Count > 0 Then
                Dim selection As struct_List_Selection
                For Each selection In SelectionMultiple_Noeud
                    Données_définition.Deplace_Noeud(Vecteur.X, Vecteur.Y, Vecteur.Z, selection.Index, True)
                Next
            End If

        ElseIf Variables.Mode_Edition = eEditionMode.Barre_Dupliquer Then
            ' When both a single bar and a multiple selection exist, the single one is folded into
            ' the list and cleared, so the list alone drives the duplication below.
            If Variables.Barre_Selectionnee <> -1 And SelectionMultiple_Barre.Count > 0 Then
                AddTo_Selection_Barre(Variables.Barre_Selectionnee)
                Variables.Barre_Selectionnee = -1
            End If
            If Variables.Barre_Selectionnee <> -1 Then
                Données_définition.Dupliquer_Barre(Vecteur.X, Vecteur.Y, Vecteur.Z, Variables.Barre_Selectionnee)
            End If
            If SelectionMultiple_Barre.Count > 0 Then
                Dim selection As struct_List_Selection
                For Each selection In SelectionMultiple_Barre
                    Données_définition.Dupliquer_Barre(Vecteur.X, Vecteur.Y, Vecteur.Z, selection.Index)
                Next
            End If
            ' After duplicating, the mode falls back to Barre, which ends the duplicate mode that
            ' the duplicate box left in place.
            Definir_Mode_Edition = eEditionMode.Barre
        End If

    End Sub

    Private Sub TabControl_Menu_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabControl_Menu.SelectedIndexChanged
        ' Entering the edit page always starts in plane mode; leaving it turns editing off and
        ' sets Aucun.
        If TabControl_Menu.SelectedIndex = 1 Then
            Variables.Mode_Edition_Actif = True
            Definir_Mode_Edition = eEditionMode.Plan
        Else
            Variables.Mode_Edition_Actif = False
            Definir_Mode_Edition = eEditionMode.Aucun
        End If
    End Sub

    Private Sub TabControl_Edition_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabControl_Edition.SelectedIndexChanged
        ' The page index is cast straight to the enum, so page 2 gives Barre (2) and page 1 gives
        ' Noeud (1).
        Definir_Mode_Edition = CType(TabControl_Edition.SelectedIndex, eEditionMode)
    End Sub

    Private Sub CheckBox_Plan_X_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox_Plan_X.CheckedChanged
        ' An unchecked box exits at once; this keeps the two unchecks below, which re-enter the
        ' other handlers, from changing Plan_Axe again.
        If CheckBox_Plan_X.Checked Then Plan_Axe = 0 Else Exit Sub
        Update_Plan()
        CheckBox_Plan_Y.Checked = False
        CheckBox_Plan_Z.Checked = False
    End Sub

    Private Sub CheckBox_Plan_Y_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox_Plan_Y.CheckedChanged
        ' The Y box sets Plan_Axe 2, whose unit vector is (0,0,1), and the Z box below sets 1,
        ' whose unit vector is (0,1,0).
        If CheckBox_Plan_Y.Checked Then Plan_Axe = 2 Else Exit Sub
        Update_Plan()
        CheckBox_Plan_X.Checked = False
        CheckBox_Plan_Z.Checked = False
    End Sub

    Private Sub CheckBox_Plan_Z_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox_Plan_Z.CheckedChanged
        If CheckBox_Plan_Z.Checked Then Plan_Axe = 1 Else Exit Sub
        Update_Plan()
        CheckBox_Plan_X.Checked = False
        CheckBox_Plan_Y.Checked = False
    End Sub

    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        ' Plan_Hauteur counts whole cells, so each click moves the plane's middle by one
        ' Plan_Taille_Case along the axis.
        Plan_Hauteur -= 1
        Update_Plan()
    End Sub
    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button10.Click
        Plan_Hauteur += 1
        Update_Plan()
    End Sub

    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        ' The pivot goes to the node selected in plane mode (model axes, as Defini_Plan reads it).
        If Variables.Etiquette_Noeud_Selectionne = -1 Then
            MsgBox("Selectionner un noeud.")
            Exit Sub
        End If
        Dim noeud As structure_noeuds = Solveur.récupération_info_noeuds(Variables.Etiquette_Noeud_Selectionne)
        Plan_Position = New Vector3(CSng(noeud.CoordX), CSng(noeud.CoordY), CSng(noeud.CoordZ))
        ' With a height of zero, Plan_Milieu coincides with the node's position.
        Plan_Hauteur = 0
        Update_Plan()
    End Sub
    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        ' Returns the plane to the origin at height zero.
        Plan_Position = New Vector3(0, 0, 0)
        Plan_Hauteur = 0
        Update_Plan()
    End Sub

    Private Sub ComboBox_Taille_Case_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox_Taille_Case.SelectedIndexChanged
        ' Val reads the leading number of the text, and the conversion to Integer rounds to even:
        ' "2.5" gives 2, "10 x" gives 10, and text with no leading number gives 0.
        Plan_Taille_Case = CType(Val(ComboBox_Taille_Case.Text), Integer)
        ' The height is counted in cells, so it is reset whenever the cell size changes.
        Plan_Hauteur = 0
        Update_Plan()
    End Sub

    Private Sub Button_Supprimer_Noeud_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Supprimer_Noeud.Click

        Definir_Mode_Edition = eEditionMode.Noeud
        CheckBox_Ajouter_Noeud.Checked = False
        ' The single node selection takes priority; the multiple selection is deleted only when no
        ' single node is selected.
        If Variables.Etiquette_Noeud_Selectionne <> -1 Then
            ' The selection is cleared only when Supprimer_Noeud reports success, so a failed
            ' delete keeps it for another try.
            If Données_définition.Supprimer_Noeud(Variables.Etiquette_Noeud_Selectionne, True) Then
                Variables.Etiquette_Noeud_Selectionne = -1
            End If
        ElseIf SelectionMultiple_Noeud.Count > 0 Then
            Dim i As Integer
            ' The list indexes are copied into an array of exactly Count items for the bulk
            ' delete.
            Dim array(SelectionMultiple_Noeud.Count - 1) As Integer
            For i = 0 To SelectionMultiple_Noeud.Count - 1
                array(i) = SelectionMultiple_Noeud(i).Index
            Next
            If Données_définition.Supprimer_Noeud(array) Then
                Clear_Selection_Noeud()
            End If
        End If
    End Sub

    Private Sub CheckBox_Ajouter_Noeud_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox_Ajouter_Noeud.CheckedChanged
        If CheckBox_Ajouter_Noeud.Checked Then
            Definir_Mode_Edition = eEditionMode.Noeud_Ajouter
            ' Adding nodes starts with nothing selected, neither single nor multiple.
            Variables.Etiquette_Noeud_Selectionne = -1
            Clear_Selection_Noeud()
        Else
            Definir_Mode_Edition = eEditionMode.Noeud
        End If
    End Sub

    Private Sub CheckBox_Deplacer_Noeud_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox_Deplacer_Noeud.CheckedChanged
        If CheckBox_Deplacer_Noeud.Checked Then
            ' With no node selected, the box unchecks itself, which re-enters this handler on the
            ' unchecked branch, and the user is prompted.
            If Variables.Etiquette_Noeud_Selectionne = -1 And SelectionMultiple_Noeud.Count = 0 Then
                CheckBox_Deplacer_Noeud.Checked = False
                ' Pending window messages are processed before the modal message box blocks the
                ' thread.
                Application.DoEvents()
                MsgBox("Selectionner le/les noeud(s) à déplacer.")
            Else
                ' Setting Noeud also unchecks this box through the setter, since Noeud differs
                ' from Noeud_Deplacer; the bar move box is unchecked as well.
                Definir_Mode_Edition = eEditionMode.Noeud
                Graphique_Coordonnee.Show()
                CheckBox_Deplacer_Barre.Checked = False
            End If
        Else
            Definir_Mode_Edition = eEditionMode.Noeud
        End If
    End Sub

    Private Sub CheckBox_Lier_Noeuds_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox_Lier_Noeuds.CheckedChanged
        If CheckBox_Lier_Noeuds.Checked Then
            Definir_Mode_Edition = eEditionMode.Barre_Ajouter
            Efface_Selection()
        Else
            Definir_Mode_Edition = eEditionMode.Barre
        End If
    End Sub


    Private Sub Button_Supprimer_Barre_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Supprimer_Barre.Click
        Definir_Mode_Edition = eEditionMode.Barre
        CheckBox_Lier_Noeuds.Checked = False

        ' As for duplication, a single bar alongside a multiple selection is folded into the list
        ' and cleared, so only the list gets deleted.
        If SelectionMultiple_Barre.Count > 0 And Variables.Barre_Selectionnee <> -1 Then
            AddTo_Selection_Barre(Variables.Barre_Selectionnee)
            Variables.Barre_Selectionnee = -1
        End If
        If Variables.Barre_Selectionnee <> -1 Then
            If Données_définition.Supprimer_Barre(Variables.Barre_Selectionnee) Then
                ' Going through Selectionne_barre with -1 also clears
                ' Variables.Barre_Selectionnee_Index.
                Selectionne_barre = -1
            End If
        End If
        If SelectionMultiple_Barre.Count > 0 Then
            Dim i As Integer
            Dim array(SelectionMultiple_Barre.Count - 1) As Integer
            For i = 0 To SelectionMultiple_Barre.Count - 1
                array(i) = SelectionMultiple_Barre(i).Index
            Next
            If Données_définition.Supprimer_Barre(array) Then
                Clear_Selection_Barre()
            End If
        End If
    End Sub

    Private Sub CheckBox_Deplacer_Barre_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox_Deplacer_Barre.CheckedChanged
        ' This guard runs whether the box was just checked or unchecked; with no bar selected the
        ' box is simply reset.
        If Variables.Barre_Selectionnee = -1 And SelectionMultiple_Barre.Count = 0 Then
            CheckBox_Deplacer_Barre.Checked = False
            Exit Sub
        End If

        If CheckBox_Deplacer_Barre.Checked Then
            Definir_Mode_Edition = eEditionMode.Barre_Deplacer
            Graphique_Coordonnee.Show()
            ' The box unchecks itself at once, which re-enters this handler and sets Barre while
            ' Graphique_Coordonnee stays open, so it acts as a push button.
            CheckBox_Deplacer_Barre.Checked = False
        Else
            Definir_Mode_Edition = eEditionMode.Barre
        End If
    End Sub

    Private Sub CheckBox_Dupliquer_Barre_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox_Dupliquer_Barre.CheckedChanged
        If Variables.Barre_Selectionnee = -1 And SelectionMultiple_Barre.Count = 0 Then
            CheckBox_Dupliquer_Barre.Checked = False
            Exit Sub
        End If

        If CheckBox_Dupliquer_Barre.Checked Then
            Definir_Mode_Edition = eEditionMode.Barre_Dupliquer
            Graphique_Coordonnee.Show()
            CheckBox_Dupliquer_Barre.Checked = False
        Else
            ' Both branches set Barre_Dupliquer, so the self-uncheck above keeps duplicate mode
            ' until Selection_Valide_Coordonnée returns to Barre.
            Definir_Mode_Edition = eEditionMode.Barre_Dupliquer
        End If

    End Sub

    Private Sub Button_Nettoyer_Noeuds_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Nettoyer_Noeuds.Click
        Données_définition.Nettoyer()
    End Sub


    Private Sub Graphique_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Rendering is refused from here on, and messages keep being pumped until Timer_Boucle is
        ' disabled, so DirectX objects are not released while the timer is still enabled.
        mCanRender = False
        While Timer_Boucle.Enabled
            Application.DoEvents()
        End While

        Dispose_DirectX()
    End Sub

    Private Sub Dispose_DirectX()
        ' Variables and graphic arrays go first, then meshes, textures, sprite and font, and only
        ' then DirectX9, the device they were created on, followed by Gestion_periph.
        Call Reset_Variable()

        Plan_Grille = Nothing

        Call Graphique_Array_Destroy()

        Plan_Grille = Nothing
        Plan_Grille = Nothing


        ' Each resource is disposed only if present and is then set to Nothing, so a second call
        ' skips it.
        If Not Selection_Mesh Is Nothing Then
            Selection_Mesh.Dispose()
            Selection_Mesh = Nothing
        End If
        If Not Selection_Mesh_TextureColor Is Nothing Then
            Selection_Mesh_TextureColor.Dispose()
            Selection_Mesh_TextureColor = Nothing
        End If
        If Not Texture_Empty Is Nothing Then
            Texture_Empty.Dispose()
            Texture_Empty = Nothing
        End If

        If Not texture_grille Is Nothing Then
            texture_grille.Dispose()
            texture_grille = Nothing
        End If

        If Not texture_grille_Move Is Nothing Then
            texture_grille_Move.Dispose()
            texture_grille_Move = Nothing
        End If

        If Not mySprite Is Nothing Then
            mySprite.Dispose()
            mySprite = Nothing
        End If

        If Not D3DEcriture Is Nothing Then
            D3DEcriture.Dispose()
            D3DEcriture = Nothing
        End If

        If Not DirectX9 Is Nothing Then
            DirectX9.Dispose()
            DirectX9 = Nothing
        End If

        If Not Gestion_periph Is Nothing Then
            Gestion_periph.Dispose()
            Gestion_periph = Nothing
        End If


        Selection_Mesh_AxeRouge = Nothing
        Selection_Line = Nothing
        presentParams = Nothing

        If Not TimeWatch Is Nothing Then
            TimeWatch.Stop()
            TimeWatch = Nothing
        End If
        ' Forces a collection once all the references above have been dropped, so the released
        ' objects are reclaimed now rather than later.
        GC.Collect()

    End Sub

End Class
