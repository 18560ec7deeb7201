''' <summary>
''' Edits the bolted or welded assembly stored for either end node of one bar in the shared
''' données_barres array. On load it finds the bar whose Numero equals barre_assemblage_encours,
''' keeps that index in position and lists the bar's two nodes. Choosing a node clears the type list
''' and copies that node's stored fields into the controls through remplissage. The selection
''' handlers then show or hide the labels and inputs that apply, based on the type, bolt count,
''' normal and orientation axes and activation_code, and call affichage to pick the matching
''' picture. Every change repaints unfilled inputs through vérification_champ, and validation_Click
''' writes the controls back into the node-1 or node-2 fields of the same record.
''' </summary>
Public Class Assemblages

    ''' <summary>
    ''' Index in données_barres of the bar being edited. It is set once on load, and remplissage and
    ''' validation_Click both read and write the record at this index.
    ''' </summary>
    Dim position As Integer

    Private Sub Assemblages_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        CenterToScreen()

        Dim i As Integer
        Try

            Données_récupération.barres_récupération(Données_définition.Tableau_barre)
            ' Linear search from index 0 for the record whose Numero matches
            ' barre_assemblage_encours. Any exception in this block is caught and ignored, so the
            ' form still opens, but position stays 0 and the node list may be empty.
            Do While données_barres(i).Numero <> barre_assemblage_encours
                i = i + 1
            Loop
            position = i
            Label2.Text = CType(données_barres(position).Numero, String) 'Affichage dans la fenetre du numéro de barre sélectionné

            ' Item 0 is Noeud1 and item 1 is Noeud2. remplissage and validation_Click depend on
            ' this order, because they pick the fields ending in 1 or 2 from noeud.SelectedIndex.
            noeud.Items.Add(données_barres(position).Noeud1) 'Remplir la liste avec les numéros de noeuds de la barre concernée
            noeud.Items.Add(données_barres(position).Noeud2)
        Catch
        End Try

        ' Every optional label and input starts hidden. The selection handlers later reveal only
        ' those that fit the chosen type, bolt count, axes and code.
        Label5.Visible = False
        Label6.Visible = False
        Label7.Visible = False
        Label8.Visible = False
        Label9.Visible = False
        Label10.Visible = False
        Label11.Visible = False
        Label12.Visible = False
        Label13.Visible = False
        Label15.Visible = False
        Label16.Visible = False
        Label17.Visible = False
        Label18.Visible = False
        Label19.Visible = False
        Label20.Visible = False
        Label21.Visible = False
        Label22.Visible = False
        Label23.Visible = False


        orientation.Visible = False
        val_l.Visible = False
        val_h.Visible = False
        val_a.Visible = False
        val_b.Visible = False
        val_apotheme.Visible = False
        val_contrainte_adm_soudure.Visible = False
        diametre_boulons.Visible = False
        val_contrainte_adm_traction.Visible = False
        val_contrainte_adm_cisaillement.Visible = False
        aide_boulons_RCCM.Visible = False
        aide_soudure_RCCM.Visible = False
        aide_soudure_CODETI.Visible = False
        aide_boulons_CODETI.Visible = False
        ' Colours every unselected list and empty box yellow, which at this point covers nearly
        ' every input.
        vérification_champ()

    End Sub

    ''' <summary>
    ''' Switches the visible inputs between the bolt set (l, h, a, b, bolt diameter and stresses)
    ''' and the weld set (a, b, apotheme and weld stress). The help buttons and stress fields also
    ''' depend on activation_code, which is expected to be "aucun", "CODETI" or "RCC-M".
    ''' </summary>
    Private Sub type_assemblages_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles type_assemblages.SelectedIndexChanged

        vérification_champ()

        'CAS D'UN ASSEMBLAGE BOULONNE
        If CStr(type_assemblages.SelectedItem) = "Boulons" Then

            Label6.Visible = True
            Label7.Visible = True
            Label8.Visible = True
            Label9.Visible = True
            Label10.Visible = True
            Label11.Visible = True
            Label12.Visible = True
            Label13.Visible = True

            Label15.Visible = False
            Label16.Visible = False
            Label17.Visible = False
            Label18.Visible = False

            val_l.Visible = True
            val_h.Visible = True
            val_a.Visible = True
            val_b.Visible = True
            val_apotheme.Visible = False
            val_contrainte_adm_soudure.Visible = False
            aide_soudure_RCCM.Visible = False
            aide_soudure_CODETI.Visible = False

            ' Under any code other than "aucun", the bolt diameter and the admissible tensile and
            ' shear stress inputs are shown. The help button shown matches the code, and for any
            ' other code value neither help button changes.
            If activation_code <> "aucun" Then
                Label20.Visible = True
                Label21.Visible = True
                Label22.Visible = True
                Label23.Visible = True
                val_contrainte_adm_traction.Visible = True
                val_contrainte_adm_cisaillement.Visible = True
                diametre_boulons.Visible = True
                Label19.Visible = True
                If activation_code = "CODETI" Then
                    aide_boulons_RCCM.Visible = False
                    aide_boulons_CODETI.Visible = True
                End If
                If activation_code = "RCC-M" Then
                    aide_boulons_RCCM.Visible = True
                    aide_boulons_CODETI.Visible = False
                End If
            End If
            If activation_code = "aucun" Then
                Label20.Visible = False
                Label21.Visible = False
                Label22.Visible = False
                Label23.Visible = False
                val_contrainte_adm_traction.Visible = False
                val_contrainte_adm_cisaillement.Visible = False
                aide_boulons_RCCM.Visible = False
                diametre_boulons.Visible = False
                Label19.Visible = False
                aide_boulons_CODETI.Visible = False
            End If

        End If


        'CAS D'UN ASSEMBLAGE SOUDE
        If CStr(type_assemblages.SelectedItem) = "Soudures" Then

            ' Welds use a and b but not l and h, and they hide every bolt-only control, including
            ' Label19 to Label23.
            Label6.Visible = False
            Label7.Visible = False
            Label8.Visible = False
            Label9.Visible = False

            Label10.Visible = True
            Label11.Visible = True
            Label12.Visible = True
            Label13.Visible = True

            Label15.Visible = True
            Label16.Visible = True
            Label17.Visible = True
            Label18.Visible = True

            Label19.Visible = False
            Label20.Visible = False
            Label21.Visible = False
            Label22.Visible = False
            Label23.Visible = False

            val_l.Visible = False
            val_h.Visible = False
            val_a.Visible = True
            val_b.Visible = True
            val_apotheme.Visible = True
            val_contrainte_adm_soudure.Visible = True
            diametre_boulons.Visible = False
            val_contrainte_adm_traction.Visible = False
            val_contrainte_adm_cisaillement.Visible = False
            aide_boulons_RCCM.Visible = False
            aide_boulons_CODETI.Visible = False

            ' The weld stress box made visible above is hidden again unless the code is "RCC-M".
            ' For example, Soudures under CODETI shows the CODETI weld help but no weld stress box
            ' or Label17 and Label18.
            If activation_code = "RCC-M" Then
                Label17.Visible = True
                Label18.Visible = True
                val_contrainte_adm_soudure.Visible = True
                aide_soudure_RCCM.Visible = True
                aide_soudure_CODETI.Visible = False
            Else
                Label17.Visible = False
                Label18.Visible = False
                val_contrainte_adm_soudure.Visible = False
                aide_soudure_RCCM.Visible = False
                If activation_code = "CODETI" Then
                    aide_soudure_CODETI.Visible = True
                End If
                If activation_code = "aucun" Then
                    aide_soudure_CODETI.Visible = False
                End If
            End If
        End If
        ' CStr of no selection yields an empty string, so this branch runs when the type is
        ' cleared by noeud_SelectedIndexChanged or Bouton_clear_type. It wipes the dependent
        ' selections so that stale choices from the previous node do not remain.
        If CStr(type_assemblages.SelectedItem) = "" Then
            nombre.ClearSelected()
            normale.ClearSelected()
            orientation.ClearSelected()
            diametre_boulons.ClearSelected()
        End If

        affichage()

    End Sub

    ''' <summary>
    ''' Reacts to the bolt count. A count of 2 needs an orientation axis and only one of the a or b
    ''' dimension pairs, while a count of 4 uses both pairs and no orientation.
    ''' </summary>
    Private Sub nombre_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nombre.SelectedIndexChanged

        vérification_champ()

        ' With nothing selected, CType of Nothing to Integer gives 0, so neither the 2 nor the 4
        ' branch runs.
        If CType(Me.nombre.SelectedItem, Integer) = 2 Then
            Label5.Visible = True
            orientation.Visible = True
            ' Orientation is limited to the two axes other than the normal, so for example normale
            ' Z offers X and Y. Rebuilding the list discards any earlier orientation choice.
            orientation.Items.Clear()
            If CStr(normale.SelectedItem) = "X" Then
                orientation.Items.Add("Y")
                orientation.Items.Add("Z")
            End If
            If CStr(normale.SelectedItem) = "Y" Then
                orientation.Items.Add("X")
                orientation.Items.Add("Z")
            End If
            If CStr(normale.SelectedItem) = "Z" Then
                orientation.Items.Add("X")
                orientation.Items.Add("Y")
            End If

            ' With two bolts and normal Y, only the a pair is shown. With normal X or Z, only the
            ' b pair is shown. orientation_SelectedIndexChanged can later override this.
            If CStr(normale.SelectedItem) = "Y" And CStr(type_assemblages.SelectedItem) = "Boulons" Then
                Label12.Visible = False
                val_b.Visible = False
                Label13.Visible = False
                Label10.Visible = True
                val_a.Visible = True
                Label11.Visible = True
            End If

            If (CStr(normale.SelectedItem) = "X" Or CStr(normale.SelectedItem) = "Z") And CStr(type_assemblages.SelectedItem) = "Boulons" Then
                Label12.Visible = True
                val_b.Visible = True
                Label13.Visible = True
                Label10.Visible = False
                val_a.Visible = False
                Label11.Visible = False
            End If

        End If

        ' Four bolts need both dimension pairs. The orientation list is hidden but keeps its items
        ' and selection.
        If CType(Me.nombre.SelectedItem, Integer) = 4 Then
            Label5.Visible = False
            orientation.Visible = False
            Label12.Visible = True
            val_b.Visible = True
            Label13.Visible = True
            Label10.Visible = True
            val_a.Visible = True
            Label11.Visible = True

        End If
        affichage()

    End Sub

    ''' <summary>
    ''' Keeps the orientation choices consistent with a new normal when two bolts are chosen.
    ''' Nothing changes here for four bolts or when no count is selected.
    ''' </summary>
    Private Sub normale_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles normale.SelectedIndexChanged

        vérification_champ()

        If CType(Me.nombre.SelectedItem, Integer) = 2 Then
            orientation.Items.Clear()
            If CStr(normale.SelectedItem) = "X" Then
                orientation.Items.Add("Y")
                orientation.Items.Add("Z")
            End If
            If CStr(normale.SelectedItem) = "Y" Then
                orientation.Items.Add("X")
                orientation.Items.Add("Z")
            End If
            If CStr(normale.SelectedItem) = "Z" Then
                orientation.Items.Add("X")
                orientation.Items.Add("Y")
            End If
        End If
        affichage()

    End Sub

    ''' <summary>
    ''' Picks which dimension pair applies for two bolts, once the orientation is known.
    ''' </summary>
    Private Sub orientation_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles orientation.SelectedIndexChanged

        vérification_champ()

        If CType(Me.nombre.SelectedItem, Integer) = 2 And CStr(type_assemblages.SelectedItem) = "Boulons" Then
            ' And binds tighter than Or, so this is true when the orientation is Y, or when the
            ' normal is Y and the orientation is X. For example, normale Z with orientation Y
            ' shows the a pair.
            If CStr(orientation.SelectedItem) = "Y" Or CStr(normale.SelectedItem) = "Y" And CStr(orientation.SelectedItem) = "X" Then
                Label12.Visible = False
                val_b.Visible = False
                Label13.Visible = False
                Label10.Visible = True
                val_a.Visible = True
                Label11.Visible = True
            End If

            ' This is the complementary case: orientation X with a normal other than Y, or
            ' orientation Z. For example, normale X with orientation Z shows the b pair.
            If (CStr(orientation.SelectedItem) = "X" And Not (CStr(normale.SelectedItem) = "Y")) Or CStr(orientation.SelectedItem) = "Z" Then
                Label12.Visible = True
                val_b.Visible = True
                Label13.Visible = True
                Label10.Visible = False
                val_a.Visible = False
                Label11.Visible = False
            End If

        End If
        If CType(Me.nombre.SelectedItem, Integer) = 4 Then
            Label12.Visible = True
            val_b.Visible = True
            Label13.Visible = True
            Label10.Visible = True
            val_a.Visible = True
            Label11.Visible = True

        End If
        affichage()

    End Sub

    ''' <summary>
    ''' Copies the stored assembly of the selected node into the controls. It reads the fields
    ''' ending in 1 for index 0 and in 2 for index 1, and does nothing when no node is selected.
    ''' </summary>
    Private Sub remplissage()

        If noeud.SelectedIndex = 0 Then

            ' Assigning SelectedItem raises each list's SelectedIndexChanged when the selection
            ' changes, so the visibility handlers and affichage run as the values load. A stored
            ' value that is not in a list leaves that list unselected.
            type_assemblages.SelectedItem = données_barres(position).type1
            nombre.SelectedItem = CType(données_barres(position).nombre1, String)
            normale.SelectedItem = données_barres(position).normale1
            orientation.SelectedItem = données_barres(position).orientation1
            ' A stored 0 is shown as an empty box, so fields never filled in show as blank and
            ' yellow instead of "0".
            val_l.Text = IIf(données_barres(position).l1 <> 0, CType(données_barres(position).l1, String), "")
            val_h.Text = IIf(données_barres(position).h1 <> 0, CType(données_barres(position).h1, String), "")
            val_a.Text = IIf(données_barres(position).a1 <> 0, CType(données_barres(position).a1, String), "")
            val_b.Text = IIf(données_barres(position).b1 <> 0, CType(données_barres(position).b1, String), "")
            val_apotheme.Text = IIf(données_barres(position).apotheme1 <> 0, CType(données_barres(position).apotheme1, String), "")
            val_contrainte_adm_soudure.Text = IIf(données_barres(position).contrainte_adm_soudure1 <> 0, CType(données_barres(position).contrainte_adm_soudure1, String), "")
            val_contrainte_adm_traction.Text = IIf(données_barres(position).contrainte_adm_traction1 <> 0, CType(données_barres(position).contrainte_adm_traction1, String), "")
            val_contrainte_adm_cisaillement.Text = IIf(données_barres(position).contrainte_adm_cisaillement1 <> 0, CType(données_barres(position).contrainte_adm_cisaillement1, String), "")
            diametre_boulons.SelectedItem = données_barres(position).diametre1

        End If


        If noeud.SelectedIndex = 1 Then

            type_assemblages.SelectedItem = données_barres(position).type2
            nombre.SelectedItem = CType(données_barres(position).nombre2, String)
            normale.SelectedItem = données_barres(position).normale2
            orientation.SelectedItem = données_barres(position).orientation2
            val_l.Text = IIf(données_barres(position).l2 <> 0, CType(données_barres(position).l2, String), "")
            val_h.Text = IIf(données_barres(position).h2 <> 0, CType(données_barres(position).h2, String), "")
            val_a.Text = IIf(données_barres(position).a2 <> 0, CType(données_barres(position).a2, String), "")
            val_b.Text = IIf(données_barres(position).b2 <> 0, CType(données_barres(position).b2, String), "")
            val_apotheme.Text = IIf(données_barres(position).apotheme2 <> 0, CType(données_barres(position).apotheme2, String), "")
            val_contrainte_adm_soudure.Text = IIf(données_barres(position).contrainte_adm_soudure2 <> 0, CType(données_barres(position).contrainte_adm_soudure2, String), "")
            val_contrainte_adm_traction.Text = IIf(données_barres(position).contrainte_adm_traction2 <> 0, CType(données_barres(position).contrainte_adm_traction2, String), "")
            val_contrainte_adm_cisaillement.Text = IIf(données_barres(position).contrainte_adm_cisaillement2 <> 0, CType(données_barres(position).contrainte_adm_cisaillement2, String), "")
            diametre_boulons.SelectedItem = données_barres(position).diametre2

        End If

    End Sub


    ''' <summary>
    ''' Returns False as soon as any non-empty box is not numeric. Empty boxes pass, and hidden
    ''' boxes are checked too.
    ''' </summary>
    Private Function champs_numeriques() As Boolean
        For Each champ As Control In New Control() {val_l, val_h, val_a, val_b, val_apotheme, val_contrainte_adm_soudure, val_contrainte_adm_traction, val_contrainte_adm_cisaillement}
            If champ.Text <> "" And Not IsNumeric(champ.Text) Then Return False
        Next
        Return True
    End Function

    ''' <summary>
    ''' Saves the controls into the selected node's fields of the current bar, then sets the two
    ''' change flags.
    ''' </summary>
    Private Sub validation_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles validation.Click

        ' The numeric check runs only when a node is chosen, and it runs before any field is
        ' written, so a bad entry leaves the record as it was.
        If (noeud.SelectedIndex = 0 Or noeud.SelectedIndex = 1) And Not champs_numeriques() Then
            MsgBox("Une valeur saisie n'est pas un nombre valide.")
            Exit Sub
        End If

        If noeud.SelectedIndex = 0 Then

            ' With nothing selected, the list fields receive Nothing and nombre1 receives 0.
            ' Saving with the type cleared therefore erases the stored choices.
            données_barres(position).type1 = type_assemblages.SelectedItem
            données_barres(position).nombre1 = CType(nombre.SelectedItem, Integer)
            données_barres(position).normale1 = normale.SelectedItem
            données_barres(position).orientation1 = orientation.SelectedItem
            ' An empty box leaves the stored value untouched rather than resetting it to zero.
            ' CType follows the current culture's decimal separator; text that is not a number is
            ' refused above before anything is stored.
            If val_l.Text <> "" Then données_barres(position).l1 = CType(val_l.Text, Double)
            If val_h.Text <> "" Then données_barres(position).h1 = CType(val_h.Text, Double)
            If val_a.Text <> "" Then données_barres(position).a1 = CType(val_a.Text, Double)
            If val_b.Text <> "" Then données_barres(position).b1 = CType(val_b.Text, Double)
            If val_apotheme.Text <> "" Then données_barres(position).apotheme1 = CType(val_apotheme.Text, Double)
            If val_contrainte_adm_soudure.Text <> "" Then données_barres(position).contrainte_adm_soudure1 = CType(val_contrainte_adm_soudure.Text, Double)
            If val_contrainte_adm_traction.Text <> "" Then données_barres(position).contrainte_adm_traction1 = CType(val_contrainte_adm_traction.Text, Double)
            If val_contrainte_adm_cisaillement.Text <> "" Then données_barres(position).contrainte_adm_cisaillement1 = CType(val_contrainte_adm_cisaillement.Text, Double)
            données_barres(position).diametre1 = diametre_boulons.SelectedItem

        End If


        If noeud.SelectedIndex = 1 Then

            données_barres(position).type2 = type_assemblages.SelectedItem
            données_barres(position).nombre2 = CType(nombre.SelectedItem, Integer)
            données_barres(position).normale2 = normale.SelectedItem
            données_barres(position).orientation2 = orientation.SelectedItem
            If val_l.Text <> "" Then données_barres(position).l2 = CType(val_l.Text, Double)
            If val_h.Text <> "" Then données_barres(position).h2 = CType(val_h.Text, Double)
            If val_a.Text <> "" Then données_barres(position).a2 = CType(val_a.Text, Double)
            If val_b.Text <> "" Then données_barres(position).b2 = CType(val_b.Text, Double)
            If val_apotheme.Text <> "" Then données_barres(position).apotheme2 = CType(val_apotheme.Text, Double)
            If val_contrainte_adm_soudure.Text <> "" Then données_barres(position).contrainte_adm_soudure2 = CType(val_contrainte_adm_soudure.Text, Double)
            If val_contrainte_adm_traction.Text <> "" Then données_barres(position).contrainte_adm_traction2 = CType(val_contrainte_adm_traction.Text, Double)
            If val_contrainte_adm_cisaillement.Text <> "" Then données_barres(position).contrainte_adm_cisaillement2 = CType(val_contrainte_adm_cisaillement.Text, Double)
            données_barres(position).diametre2 = diametre_boulons.SelectedItem

        End If

        ' Both flags are set on every click, even when no node is selected and nothing was
        ' written.
        changement_donnees = True
        changement_donnees_graphique = True

        If noeud.SelectedIndex = 0 Or noeud.SelectedIndex = 1 Then
            MsgBox("Assemblage défini pour la barre et le noeud sélectionnés.")
        End If

        If noeud.SelectedIndex = -1 Then
            MsgBox("Vous n'avez pas sélectionné de noeud.")
        End If

    End Sub


    ''' <summary>
    ''' Chooses the picture from the normal axis, the bolt-count index and the orientation. For two
    ''' bolts, the name is "platine" or "soudure" followed by four digits.
    ''' </summary>
    Private Sub affichage()

        Dim ligne As Integer
        If CStr(normale.SelectedItem) = "X" Then ligne = 1
        If CStr(normale.SelectedItem) = "Y" Then ligne = 2
        If CStr(normale.SelectedItem) = "Z" Then ligne = 3

        ' colonne and cas come from the list index, not from the item text. Index 1 forces cas 4,
        ' whatever the orientation.
        Dim colonne As Integer = nombre.SelectedIndex + 1

        Dim cas As Integer
        If nombre.SelectedIndex = 1 Then cas = 4
        If nombre.SelectedIndex = 0 And CStr(orientation.SelectedItem) = "X" Then cas = 1
        If nombre.SelectedIndex = 0 And CStr(orientation.SelectedItem) = "Y" Then cas = 2
        If nombre.SelectedIndex = 0 And CStr(orientation.SelectedItem) = "Z" Then cas = 3

        If CStr(type_assemblages.SelectedItem) = "Boulons" Then
            ' Str puts a leading space before a non-negative number, and Substring(1) removes it.
            ' For example, normale Y (ligne 2), index 0 (colonne 1) and orientation X (cas 1) give
            ' "platine2114.jpg". Unset values stay 0, which gives "platine0004.jpg".
            PictureBox1.Image = ImageList1.Images.Item("platine" & Str(ligne).Substring(1) & Str(colonne).Substring(1) & Str(cas).Substring(1) & "4" & ".jpg")
        End If
        If CStr(type_assemblages.SelectedItem) = "Soudures" Then
            PictureBox1.Image = ImageList1.Images.Item("soudure" & Str(ligne).Substring(1) & Str(colonne).Substring(1) & Str(cas).Substring(1) & "4" & ".jpg")
        End If

    End Sub

    ''' <summary>
    ''' Clearing the type first makes the type handler reset the dependent lists, so remplissage
    ''' then changes every selection and each handler fires with the new node's data.
    ''' </summary>
    Private Sub noeud_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles noeud.SelectedIndexChanged
        type_assemblages.ClearSelected()
        remplissage()
        vérification_champ()
    End Sub

    Private Sub Bouton_fermer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Bouton_fermer.Click
        Me.Close()
    End Sub

    Private Sub aide_soudure_RCCM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles aide_soudure_RCCM.Click
        Assemblages_aide_soudures_RCCM.Show()
    End Sub

    Private Sub aide_soudure_CODETI_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles aide_soudure_CODETI.Click
        Assemblages_aide_soudures_CODETI.Show()
    End Sub

    Private Sub aide_boulons_RCCM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles aide_boulons_RCCM.Click
        Assemblages_aide_boulons_RCCM.Show()
    End Sub

    Private Sub aide_boulons_CODETI_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles aide_boulons_CODETI.Click
        Assemblages_aide_boulons_CODETI.Show()
    End Sub

    ''' <summary>
    ''' Clearing raises type_assemblages_SelectedIndexChanged with no item, which also clears the
    ''' count, normal, orientation and diameter selections.
    ''' </summary>
    Private Sub Bouton_clear_type_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Bouton_clear_type.Click
        type_assemblages.ClearSelected()
    End Sub

    ''' <summary>
    ''' The text and diameter handlers only recolour the inputs. They do not change visibility or
    ''' the picture.
    ''' </summary>
    Private Sub val_l_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles val_l.TextChanged
        vérification_champ()
    End Sub
    Private Sub val_h_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles val_h.TextChanged
        vérification_champ()
    End Sub
    Private Sub val_a_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles val_a.TextChanged
        vérification_champ()
    End Sub
    Private Sub val_b_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles val_b.TextChanged
        vérification_champ()
    End Sub
    Private Sub val_apotheme_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles val_apotheme.TextChanged
        vérification_champ()

    End Sub
    Private Sub val_contrainte_adm_soudure_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles val_contrainte_adm_soudure.TextChanged
        vérification_champ()
    End Sub
    Private Sub val_contrainte_adm_traction_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles val_contrainte_adm_traction.TextChanged
        vérification_champ()
    End Sub
    Private Sub val_contrainte_adm_cisaillement_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles val_contrainte_adm_cisaillement.TextChanged
        vérification_champ()
    End Sub
    Private Sub diametre_boulons_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles diametre_boulons.SelectedIndexChanged
        vérification_champ()
    End Sub

    ''' <summary>
    ''' Paints each list with no selection and each empty box yellow, and everything else white. It
    ''' covers hidden controls too, so their colour is already right when they are revealed.
    ''' </summary>
    Private Sub vérification_champ()

        If noeud.SelectedIndex = -1 Then noeud.BackColor = Color.Yellow
        If noeud.SelectedIndex >= 0 Then noeud.BackColor = Color.White

        If type_assemblages.SelectedIndex = -1 Then type_assemblages.BackColor = Color.Yellow
        If type_assemblages.SelectedIndex >= 0 Then type_assemblages.BackColor = Color.White

        If nombre.SelectedIndex = -1 Then nombre.BackColor = Color.Yellow
        If nombre.SelectedIndex >= 0 Then nombre.BackColor = Color.White

        If normale.SelectedIndex = -1 Then normale.BackColor = Color.Yellow
        If normale.SelectedIndex >= 0 Then normale.BackColor = Color.White

        If orientation.SelectedIndex = -1 Then orientation.BackColor = Color.Yellow
        If orientation.SelectedIndex >= 0 Then orientation.BackColor = Color.White

        If val_l.Text = "" Then val_l.BackColor = Color.Yellow
        If val_l.Text <> "" Then val_l.BackColor = Color.White

        If val_h.Text = "" Then val_h.BackColor = Color.Yellow
        If val_h.Text <> "" Then val_h.BackColor = Color.White

        If val_a.Text = "" Then val_a.BackColor = Color.Yellow
        If val_a.Text <> "" Then val_a.BackColor = Color.White

        If val_b.Text = "" Then val_b.BackColor = Color.Yellow
        If val_b.Text <> "" Then val_b.BackColor = Color.White

        If val_apotheme.Text = "" Then val_apotheme.BackColor = Color.Yellow
        If val_apotheme.Text <> "" Then val_apotheme.BackColor = Color.White

        If val_contrainte_adm_soudure.Text = "" Then val_contrainte_adm_soudure.BackColor = Color.Yellow
        If val_contrainte_adm_soudure.Text <> "" Then val_contrainte_adm_soudure.BackColor = Color.White

        If val_contrainte_adm_traction.Text = "" Then val_contrainte_adm_traction.BackColor = Color.Yellow
        If val_contrainte_adm_traction.Text <> "" Then val_contrainte_adm_traction.BackColor = Color.White

        If val_contrainte_adm_cisaillement.Text = "" Then val_contrainte_adm_cisaillement.BackColor = Color.Yellow
        If val_contrainte_adm_cisaillement.Text <> "" Then val_contrainte_adm_cisaillement.BackColor = Color.White

        If diametre_boulons.SelectedIndex = -1 Then diametre_boulons.BackColor = Color.Yellow
        If diametre_boulons.SelectedIndex >= 0 Then diametre_boulons.BackColor = Color.White

    End Sub

End Class
