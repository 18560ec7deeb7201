''' <summary>
''' Edits the base-plate anchorage of one structural node in a dialog. On load it finds the node
''' numbered noeud_platine_encours in the shared données_noeuds array, keeps its index in position,
''' and pre-fills the controls from that node or from the nearest earlier node that already has a
''' plate normal. Selection handlers cascade: the plate normal decides which in-plane axes the
''' anchor row and free edge may follow, and the anchor count and axis decide which spacing fields
''' (a, b) are shown. Each change redraws the matching diagram through affichage and re-colours
''' empty inputs through vérification_champ. The concrete and anchor-type controls are shown, loaded
''' and saved only when activation_code is not "aucun". validation_Click writes the controls back
''' into the node, sets the shared change flags and closes the form.
''' </summary>
Public Class Ancrage

    ''' <summary>
    ''' Index into données_noeuds of the node being edited; set once in Ancrage_Load and used as the
    ''' read and write target by remplissage and validation_Click.
    ''' </summary>
    Dim position As Integer

    Private Sub Ancrage_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim compteur As Integer = 0

        CenterToScreen()

        ' Any activation_code other than "aucun" unlocks the concrete and anchor-type inputs; the
        ' same test gates their loading in remplissage and their saving in validation_Click.
        Dim activation_licence As Boolean = IIf(activation_code <> "aucun", True, False)

        Me.Label16.Visible = activation_licence 'texte "Béton
        Me.Label17.Visible = activation_licence 'texte "type de cheville"
        Me.coef_pp.Visible = activation_licence 'bouton coef_pp
        Me.Label5.Visible = activation_licence 'texte "profondeur"
        Me.Label18.Visible = activation_licence 'texte "mm"
        Me.beton_profondeur.Visible = activation_licence 'text profondeur
        Me.beton_durete.Visible = activation_licence
        Me.type_chevilles.Visible = activation_licence
        Me.beton_fissure.Visible = activation_licence

        ' Fills the anchor-type list with every NOM row of CHEVILLES through the shared Mycommand,
        ' whose connection must already be open; the reader is closed before the command can be
        ' used again.
        If activation_licence = True Then
            'remplissage de la liste des type de chvilles
            Mycommand.CommandText = "SELECT NOM FROM CHEVILLES"
            Dim Myreader2 As OleDb.OleDbDataReader = Mycommand.ExecuteReader()
            While Myreader2.Read() = True
                type_chevilles.Items.Add(Myreader2.GetString(0))
            End While
            Myreader2.Close()
        End If

        ' Gives the empty form its first yellow highlights; the handlers fired later by
        ' remplissage repaint whatever it fills.
        vérification_champ()


        ' noeuds_récupération reloads the node array before the search. The loop scans from index
        ' 0 until Numero matches noeud_platine_encours; any exception is ignored and position then
        ' keeps its previous value, 0 on first load.
        Try
            noeuds_récupération(Données_définition.Tableau_noeud)


            While Not données_noeuds(compteur).Numero = noeud_platine_encours
                compteur += 1
            End While

            'on définit le compteur de noeuds (position dans le tableau) en cours
            position = compteur
        Catch

        End Try

        Me.noeud_traite.Text = "Noeud traité : " & données_noeuds(position).Numero

        val_nombre_chevilles.Items.Clear()

        ' Only anchor counts allowed by the support type are offered: a "Rotule" node gets 2, an
        ' "Encastrement" node 2 or 4, and any other Appui leaves the list empty.
        If données_noeuds(position).Appui = "Rotule" Then
            val_nombre_chevilles.Items.Add("2")
        End If

        If données_noeuds(position).Appui = "Encastrement" Then
            val_nombre_chevilles.Items.Add("2")
            val_nombre_chevilles.Items.Add("4")
        End If

        ' Runs last because it selects the stored count by item, so the count list built above
        ' must already hold that item.
        remplissage()

    End Sub

    '-----------------------------------------------------------------------------

    Private Sub normale_platine_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles normale_platine.SelectedIndexChanged
        'on remet à zéro le nombre de boulons
        val_nombre_chevilles.SelectedIndex = -1


        'le nombre de chevilles dépend de l'orientation de la normale à la platine vers les x, y ou z

        If val_nombre_chevilles.SelectedItem = 2 Then
            'le nombre de chevilles dépend de la normale à la platine 
            val_axe_chevilles.Items.Clear()
            If normale_platine.SelectedItem = "X" Then
                val_axe_chevilles.Items.Add("Y")
                val_axe_chevilles.Items.Add("Z")
            End If

            If normale_platine.SelectedItem = "Y" Then
                val_axe_chevilles.Items.Add("X")
                val_axe_chevilles.Items.Add("Z")
            End If

            If normale_platine.SelectedItem = "Z" Then
                val_axe_chevilles.Items.Add("X")
                val_axe_chevilles.Items.Add("Y")
            End If
        End If

        ' The free-edge list is rebuilt on every change of normal: "Aucun" first, then the two
        ' axes lying in the plate plane, e.g. normal Y gives Aucun, X, Z. Clearing the items also
        ' drops the previous edge choice.
        val_axe_bord.Items.Clear()
        val_axe_bord.Items.Add("Aucun")

        If normale_platine.SelectedItem = "X" Then
            val_axe_bord.Items.Add("Y")
            val_axe_bord.Items.Add("Z")
        End If

        If normale_platine.SelectedItem = "Y" Then
            val_axe_bord.Items.Add("X")
            val_axe_bord.Items.Add("Z")
        End If

        If normale_platine.SelectedItem = "Z" Then
            val_axe_bord.Items.Add("X")
            val_axe_bord.Items.Add("Y")
        End If

        ' Re-colours and redraws after the anchor count was reset, so the diagram key carries the
        ' new normal with no count selected.
        vérification_champ()
        affichage()


    End Sub
    '-----------------------------------------------------------------------------
    Private Sub Bouton_clear_type_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Bouton_clear_type.Click
        ' ClearSelected sets the index to -1 and so fires normale_platine_SelectedIndexChanged,
        ' which also resets the anchor count and rebuilds the edge list.
        Me.normale_platine.ClearSelected()
    End Sub
    '-----------------------------------------------------------------------------
    Private Sub val_nombre_chevilles_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles val_nombre_chevilles.SelectedIndexChanged

        ' SelectedItem holds the strings "2" or "4", and the late-bound comparison with 4 converts
        ' them to numbers. With four anchors the row-axis choice is hidden because both spacings
        ' apply.
        Label3.Visible = IIf(val_nombre_chevilles.SelectedItem = 4, False, True)
        val_axe_chevilles.Visible = IIf(val_nombre_chevilles.SelectedItem = 4, False, True)

        ' Redraws before the axis list is rebuilt below, so the image still uses the axis choice
        ' in place at this point.
        affichage()

        ' With two anchors the row can follow only the two axes in the plate plane, e.g. normal X
        ' offers Y and Z; clearing the list also removes the earlier axis choice, so it has to be
        ' picked again.
        If val_nombre_chevilles.SelectedItem = 2 Then
            'le nombre de chevilles dépend de la normale à la platine 
            val_axe_chevilles.Items.Clear()
            If normale_platine.SelectedItem = "X" Then
                val_axe_chevilles.Items.Add("Y")
                val_axe_chevilles.Items.Add("Z")
            End If

            If normale_platine.SelectedItem = "Y" Then
                val_axe_chevilles.Items.Add("X")
                val_axe_chevilles.Items.Add("Z")
            End If

            If normale_platine.SelectedItem = "Z" Then
                val_axe_chevilles.Items.Add("X")
                val_axe_chevilles.Items.Add("Y")
            End If

            If val_axe_chevilles.SelectedItem = "Y" Then
                Label12.Visible = False
                val_b.Visible = False
                Label13.Visible = False
                Label10.Visible = True
                val_a.Visible = True
                Label11.Visible = True
            End If
            If val_axe_chevilles.SelectedItem = "X" Or val_axe_chevilles.SelectedItem = "Z" Then
                Label12.Visible = True
                val_b.Visible = True
                Label13.Visible = True
                Label10.Visible = False
                val_a.Visible = False
                Label11.Visible = False
            End If
        End If

        ' Four anchors form a grid, so both spacing fields a and b are shown.
        If val_nombre_chevilles.SelectedItem = 4 Then
            Label12.Visible = True
            val_b.Visible = True
            Label13.Visible = True
            Label10.Visible = True
            val_a.Visible = True
            Label11.Visible = True
        End If

        vérification_champ()
    End Sub
    '-----------------------------------------------------------------------------
    Private Sub val_axe_chevilles_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles val_axe_chevilles.SelectedIndexChanged
        affichage()

        If val_nombre_chevilles.SelectedItem = 2 Then
            ' With two anchors only one spacing applies. a (Label10, val_a, Label11) is shown for
            ' a row along Y, or along X when the normal is Y; b is shown for a row along Z, or
            ' along X with normal Z. Example: normal Z with axis X shows b, normal Y with axis X
            ' shows a.
            If val_axe_chevilles.SelectedItem = "Y" Or (normale_platine.SelectedItem = "Y" And val_axe_chevilles.SelectedItem = "X") Then
                Label12.Visible = False
                val_b.Visible = False
                Label13.Visible = False
                Label10.Visible = True
                val_a.Visible = True
                Label11.Visible = True
            End If
            If (val_axe_chevilles.SelectedItem = "X" And normale_platine.SelectedItem <> "Y") Or val_axe_chevilles.SelectedItem = "Z" Then
                Label12.Visible = True
                val_b.Visible = True
                Label13.Visible = True
                Label10.Visible = False
                val_a.Visible = False
                Label11.Visible = False
            End If
        End If

        If val_nombre_chevilles.SelectedItem = 4 Then
            Label12.Visible = True
            val_b.Visible = True
            Label13.Visible = True
            Label10.Visible = True
            val_a.Visible = True
            Label11.Visible = True
        End If
        vérification_champ()
    End Sub
    '-----------------------------------------------------------------------------
    Private Sub val_axe_bord_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles val_axe_bord.SelectedIndexChanged
        ' Edge distance d only matters when a free edge is chosen: "Aucun" hides it and any axis
        ' shows it; with no selection the visibility stays as it was.
        If val_axe_bord.SelectedItem = "Aucun" Then
            Label26.Visible = False
            val_d.Visible = False
            Label27.Visible = False
        End If

        If val_axe_bord.SelectedItem = "X" Or val_axe_bord.SelectedItem = "Y" Or val_axe_bord.SelectedItem = "Z" Then
            Label26.Visible = True
            val_d.Visible = True
            Label27.Visible = True
        End If
        affichage()
        vérification_champ()
    End Sub
    '-----------------------------------------------------------------------------
    Private Sub val_d_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles val_d.TextChanged
        ' Each text box and concrete selector re-runs vérification_champ on every change so its
        ' yellow or white state follows the input; these handlers do nothing else.
        vérification_champ()
    End Sub
    '-----------------------------------------------------------------------------
    Private Sub val_l_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles val_l.TextChanged
        vérification_champ()
    End Sub
    '-----------------------------------------------------------------------------
    Private Sub val_h_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles val_h.TextChanged
        vérification_champ()
    End Sub
    '-----------------------------------------------------------------------------
    Private Sub val_a_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles val_a.TextChanged
        vérification_champ()
    End Sub
    '-----------------------------------------------------------------------------
    Private Sub val_b_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles val_b.TextChanged
        vérification_champ()
    End Sub
    '-----------------------------------------------------------------------------
    Private Sub val_ep_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles val_ep.TextChanged
        vérification_champ()
    End Sub
    '-----------------------------------------------------------------------------
    Private Sub type_chevilles_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles type_chevilles.SelectedIndexChanged
        vérification_champ()
    End Sub
    '-----------------------------------------------------------------------------
    Private Sub beton_fissure_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles beton_fissure.SelectedIndexChanged
        vérification_champ()
    End Sub
    '-----------------------------------------------------------------------------
    Private Sub beton_durete_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles beton_durete.SelectedIndexChanged
        vérification_champ()
    End Sub
    '-----------------------------------------------------------------------------
    Private Sub beton_profondeur_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles beton_profondeur.TextChanged
        vérification_champ()
    End Sub
    '-----------------------------------------------------------------------------
    Private Sub vérification_champ()
        ' Paints every required input yellow while it is empty or unselected and white otherwise,
        ' hidden inputs included. The colours are only a cue: validation_Click reads the controls
        ' whatever their colour.
        If normale_platine.SelectedIndex = -1 Then
            normale_platine.BackColor = Color.Yellow
        End If

        If normale_platine.SelectedIndex >= 0 Then
            normale_platine.BackColor = Color.White
        End If

        If val_nombre_chevilles.SelectedIndex = -1 Then
            val_nombre_chevilles.BackColor = Color.Yellow
        End If

        If val_nombre_chevilles.SelectedIndex >= 0 Then
            val_nombre_chevilles.BackColor = Color.White
        End If

        If val_axe_chevilles.SelectedIndex = -1 Then
            val_axe_chevilles.BackColor = Color.Yellow
        End If

        If val_axe_chevilles.SelectedIndex >= 0 Then
            val_axe_chevilles.BackColor = Color.White
        End If

        If val_axe_bord.SelectedIndex = -1 Then
            val_axe_bord.BackColor = Color.Yellow
        End If

        If val_axe_bord.SelectedIndex >= 0 Then
            val_axe_bord.BackColor = Color.White
        End If

        ' A text box counts as filled by any character, even text that CDbl later rejects.
        If val_l.Text = "" Then
            val_l.BackColor = Color.Yellow
        End If

        If val_l.Text <> "" Then
            val_l.BackColor = Color.White
        End If

        If val_h.Text = "" Then
            val_h.BackColor = Color.Yellow
        End If

        If val_h.Text <> "" Then
            val_h.BackColor = Color.White
        End If

        If val_a.Text = "" Then
            val_a.BackColor = Color.Yellow
        End If

        If val_a.Text <> "" Then
            val_a.BackColor = Color.White
        End If

        If val_b.Text = "" Then
            val_b.BackColor = Color.Yellow
        End If

        If val_b.Text <> "" Then
            val_b.BackColor = Color.White
        End If

        If val_ep.Text = "" Then
            val_ep.BackColor = Color.Yellow
        End If

        If val_ep.Text <> "" Then
            val_ep.BackColor = Color.White
        End If

        If val_d.Text = "" Then
            val_d.BackColor = Color.Yellow
        End If

        If val_d.Text <> "" Then
            val_d.BackColor = Color.White
        End If

        If type_chevilles.SelectedIndex = -1 Then
            type_chevilles.BackColor = Color.Yellow
        End If

        If type_chevilles.SelectedIndex >= 0 Then
            type_chevilles.BackColor = Color.White
        End If

        If beton_fissure.SelectedIndex = -1 Then
            beton_fissure.BackColor = Color.Yellow
        End If

        If beton_fissure.SelectedIndex >= 0 Then
            beton_fissure.BackColor = Color.White
        End If

        If beton_durete.SelectedIndex = -1 Then
            beton_durete.BackColor = Color.Yellow
        End If

        If beton_durete.SelectedIndex >= 0 Then
            beton_durete.BackColor = Color.White
        End If

        If beton_profondeur.Text = "" Then
            beton_profondeur.BackColor = Color.Yellow
        End If

        If beton_profondeur.Text <> "" Then
            beton_profondeur.BackColor = Color.White
        End If


    End Sub
    '-----------------------------------------------------------------------------
    Private Sub affichage()
        ' Each choice becomes one digit of the image key, and a choice not made stays 0.
        Dim normale As Integer
        Dim nbchevilles As Integer
        Dim type As Integer
        Dim orientation As Integer

        If normale_platine.SelectedItem = "X" Then
            normale = 1
        End If

        If normale_platine.SelectedItem = "Y" Then
            normale = 2
        End If

        If normale_platine.SelectedItem = "Z" Then
            normale = 3
        End If


        ' nbchevilles is the list index plus one, not the anchor count: the first item gives 1,
        ' the second gives 2, and no selection gives 0.
        nbchevilles = val_nombre_chevilles.SelectedIndex + 1


        ' type is 4 for the second count item, and 1 to 3 for axis X, Y, Z when the first item is
        ' selected.
        If val_nombre_chevilles.SelectedIndex = 1 Then
            type = 4
        End If

        If val_nombre_chevilles.SelectedIndex = 0 And val_axe_chevilles.SelectedItem = "X" Then
            type = 1
        End If

        If val_nombre_chevilles.SelectedIndex = 0 And val_axe_chevilles.SelectedItem = "Y" Then
            type = 2
        End If

        If val_nombre_chevilles.SelectedIndex = 0 And val_axe_chevilles.SelectedItem = "Z" Then
            type = 3
        End If


        ' Free edge is coded 1 to 3 for X, Y, Z and 4 for "Aucun".
        If val_axe_bord.SelectedItem = "Aucun" Then
            orientation = 4
        End If

        If val_axe_bord.SelectedItem = "X" Then
            orientation = 1
        End If

        If val_axe_bord.SelectedItem = "Y" Then
            orientation = 2
        End If

        If val_axe_bord.SelectedItem = "Z" Then
            orientation = 3
        End If

        ' Str puts a leading space before a non-negative number, which Substring(1) strips, so the
        ' key is "platine" plus four digits. Example: normal Z, first count item, axis X, edge Y
        ' gives "platine3112.gif"; normal X, second item, edge Aucun gives "platine1244.gif".
        Me.PictureBox1.Image = Me.ImageList1.Images("platine" & Str(normale).Substring(1) & Str(nbchevilles).Substring(1) & Str(type).Substring(1) & Str(orientation).Substring(1) & ".gif")

    End Sub
    '-----------------------------------------------------------------------------
    Private Sub remplissage()
        Dim indice As Integer
        Dim valeur_temporaire As Integer

        ' Chooses the node to copy from: the edited node itself when its normal is already set,
        ' otherwise the nearest earlier node that has one, so a new node starts from its
        ' predecessor's settings.
        If données_noeuds(position).normale_platine <> "" Then valeur_temporaire = position

        If données_noeuds(position).normale_platine = "" Then
            indice = position
            Try
                ' The walk ends on the first earlier index whose normal is set, or at 0 when none
                ' is; an index error also ends it, keeping the index reached. Example: position 5
                ' with nodes 5 and 4 empty and node 3 set copies node 3.
                While indice >= 1 And données_noeuds(indice).normale_platine = ""
                    indice = indice - 1
                End While
            Catch ex As IndexOutOfRangeException
            End Try
            valeur_temporaire = indice
        End If

        ' Element 0 is never used as a source. Setting the normal first fires its handler, which
        ' rebuilds the edge list; setting the count next fires its handler, which rebuilds the
        ' axis list. The axis and edge can only be selected once those lists exist, so this order
        ' must be kept.
        If valeur_temporaire >= 1 Then
            normale_platine.SelectedItem = données_noeuds(valeur_temporaire).normale_platine
            CheckBox1_traction.Checked = données_noeuds(valeur_temporaire).traction
            val_nombre_chevilles.SelectedItem = CStr(données_noeuds(valeur_temporaire).nombre_chevilles)
            val_axe_chevilles.SelectedItem = données_noeuds(valeur_temporaire).axe_chevilles
            val_axe_bord.SelectedItem = données_noeuds(valeur_temporaire).axe_bord
            ' Both 0 and 10000000 show as an empty field, because validation_Click stores 10000000
            ' when no distance is typed or the edge is "Aucun". The other dimensions treat 0 as
            ' not entered.
            val_d.Text = IIf(données_noeuds(valeur_temporaire).distance_bord_libre <> 0 And données_noeuds(valeur_temporaire).distance_bord_libre <> 10000000, CStr(données_noeuds(valeur_temporaire).distance_bord_libre), "")
            val_l.Text = IIf(données_noeuds(valeur_temporaire).l <> 0, CStr(données_noeuds(valeur_temporaire).l), "")
            val_h.Text = IIf(données_noeuds(valeur_temporaire).h <> 0, CStr(données_noeuds(valeur_temporaire).h), "")
            val_a.Text = IIf(données_noeuds(valeur_temporaire).a <> 0, CStr(données_noeuds(valeur_temporaire).a), "")
            val_b.Text = IIf(données_noeuds(valeur_temporaire).b <> 0, CStr(données_noeuds(valeur_temporaire).b), "")
            val_ep.Text = IIf(données_noeuds(valeur_temporaire).ep <> 0, CStr(données_noeuds(valeur_temporaire).ep), "")

            ' Concrete data is restored only under the same licence test that made these controls
            ' visible in Ancrage_Load.
            If activation_code <> "aucun" Then
                type_chevilles.SelectedItem = données_noeuds(valeur_temporaire).type_chevilles
                beton_fissure.SelectedItem = données_noeuds(valeur_temporaire).beton_fissure
                beton_durete.SelectedItem = données_noeuds(valeur_temporaire).beton_durete
                coef_pp.Checked = données_noeuds(valeur_temporaire).pp
                beton_profondeur.Text = IIf(données_noeuds(valeur_temporaire).beton_profondeur <> 0, CStr(données_noeuds(valeur_temporaire).beton_profondeur), "")
            End If
        End If

    End Sub

    '-----------------------------------------------------------------------------
    Private Sub validation_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles validation.Click

        données_noeuds(position).normale_platine = CStr(normale_platine.SelectedItem)

        données_noeuds(position).traction = CheckBox1_traction.Checked
        ' With no count selected, CInt of Nothing stores 0.
        données_noeuds(position).nombre_chevilles = CInt(val_nombre_chevilles.SelectedItem)
        données_noeuds(position).axe_chevilles = CStr(val_axe_chevilles.SelectedItem)
        données_noeuds(position).axe_bord = CStr(val_axe_bord.SelectedItem)
        ' 10000000 stands for "no free edge"; it is also forced below when the edge choice is
        ' "Aucun", whatever d holds, and remplissage shows it as an empty field.
        If val_d.Text <> "" Then
            données_noeuds(position).distance_bord_libre = CDbl(val_d.Text)
        Else
            données_noeuds(position).distance_bord_libre = 10000000
        End If
        If données_noeuds(position).axe_bord = "Aucun" Then données_noeuds(position).distance_bord_libre = 10000000
        ' An empty dimension field leaves the node's previous value in place rather than zeroing
        ' it. CDbl parses with the current culture and throws on text that is not a number, before
        ' the form can close.
        If val_l.Text <> "" Then données_noeuds(position).l = CDbl(val_l.Text)
        If val_h.Text <> "" Then données_noeuds(position).h = CDbl(val_h.Text)
        If val_a.Text <> "" Then données_noeuds(position).a = CDbl(val_a.Text)
        If val_b.Text <> "" Then données_noeuds(position).b = CDbl(val_b.Text)
        If val_ep.Text <> "" Then données_noeuds(position).ep = CDbl(val_ep.Text)

        ' Saved under the same licence test as the loading and display of these fields.
        If activation_code <> "aucun" Then
            données_noeuds(position).type_chevilles = CStr(type_chevilles.SelectedItem)
            données_noeuds(position).beton_fissure = CStr(beton_fissure.SelectedItem)
            données_noeuds(position).beton_durete = CStr(beton_durete.SelectedItem)
            données_noeuds(position).pp = coef_pp.Checked
            If beton_profondeur.Text <> "" Then données_noeuds(position).beton_profondeur = CDbl(beton_profondeur.Text)
        End If

        ' Sets both shared change flags before the form closes; closing the dialog any other way
        ' leaves the node and the flags untouched.
        changement_donnees = True
        changement_donnees_graphique = True
        Me.Close()

    End Sub
    '-----------------------------------------------------------------------------
    Private Sub Fermer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub
End Class
