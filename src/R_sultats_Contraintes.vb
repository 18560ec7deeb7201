''' <summary>
''' Displays stress results in a grid, with one row for each selected bar, end node and load case,
''' plus extra ratio columns that depend on the global activation_code. Load adds the ratio columns,
''' fills ListBox1 with bars and ListBox2 with loads then combinations, and selects everything. It
''' then calls remplissage to write the rows and formatage to set the numeric formats. Changing a
''' list selection reruns remplissage, Button2 reruns both with a new decimal count, and
''' CellFormatting and affichage_ratio20_21_22 colour the ratio cells. The fields precision and
''' choix_precision_utilisateur carry the decimal setting between the button, formatage and the
''' Excel export.
''' </summary>
Public Class Résultats_Contraintes

    ''' <summary>
    ''' Number of decimals applied to columns from index 3 on and passed to the Excel export;
    ''' formatage resets it to 2 whenever choix_precision_utilisateur is not 1.
    ''' </summary>
    Dim precision As Integer
    ''' <summary>
    ''' Set to 1 once the user applies a non-negative precision with Button2; 0, the default and the
    ''' value after a negative entry, makes formatage use 2 decimals.
    ''' </summary>
    Dim choix_precision_utilisateur As Integer
    ''' <summary>
    ''' Selection counts are refreshed at the start of each remplissage from the list boxes; bars ×
    ''' 2 × cases gives the grid's row count.
    ''' </summary>
    Dim nombre_selections_barre As Integer
    Dim nombre_selections_cas As Integer
    ''' <summary>
    ''' Gates the list-box handlers; it starts True, so each SetSelected call during Load already
    ''' triggers a rebuild of the grid.
    ''' </summary>
    Dim chargement As Boolean = True

    Private Sub Résultats_Contraintes_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.CenterToParent()

        Dim bcl1, bcl2 As Integer

        '---la variable "activation_code" indique s'il faut dimensionner des colonnes supplémentaires "ratio" ----------------
        If activation_code <> "aucun" Then

            ' The three ratio columns follow the twelve columns that remplissage writes at indices
            ' 0 to 11, so they land at indices 12 to 14; every later index-based write relies on
            ' this order.
            Tableau_résultats_contraintes.Columns.Add("Ratio_axial", "Ratio axial")
            Tableau_résultats_contraintes.Columns.Add("Ratio_flexion", "Ratio flexion")
            Tableau_résultats_contraintes.Columns.Add("Ratio_cisaillement", "Ratio cisai.")

            If activation_code = "RCC-M" Then

                ' RCC-M adds equations 20 to 22 at indices 15 to 17, which puts Ratio max at 18.
                Tableau_résultats_contraintes.Columns.Add("Ratio_eq20", "Ratio eq (20)")
                Tableau_résultats_contraintes.Columns.Add("Ratio_eq21", "Ratio eq (21)")
                Tableau_résultats_contraintes.Columns.Add("Ratio_eq22", "Ratio eq (22)")
                'REM: les resultats de RCCM sont repris du tableau des resultats à partir de la colonne N° "11"+7

            End If
            If activation_code = "CODETI" Then
                ' CODETI adds one combined ratio at 15, which puts Ratio max at 16.
                Tableau_résultats_contraintes.Columns.Add("Ratio_comb", "Ratio combiné")
                'REM: les resultats de CODETI sont repris du tableau des resultats à partir de la colonne N° "11"+5
            End If

            Tableau_résultats_contraintes.Columns.Add("Ratio_max", "Ratio max")

            ' IIf is evaluated once: RCC-M gives 7 columns (12 to 18) and CODETI 5 (12 to 16),
            ' matching the columns just added; they get a fixed width of 50 and two decimals until
            ' formatage replaces the format.
            For bcl1 = 1 To IIf(activation_code <> "RCC-M", 5, 7)
                Tableau_résultats_contraintes.Columns(11 + bcl1).AutoSizeMode = DataGridViewAutoSizeColumnMode.None
                Tableau_résultats_contraintes.Columns(11 + bcl1).Resizable = DataGridViewTriState.True
                Tableau_résultats_contraintes.Columns(11 + bcl1).Width = 50
                Tableau_résultats_contraintes.Columns(11 + bcl1).DefaultCellStyle.Format = "0.00"
            Next

        End If

        'remplissage de la listbox1 avec les numéros des barres
        For bcl1 = 1 To Variables.nombre_barres
            ' Items are added in array order from index 1, so an item's position + 1 equals the
            ' données_barres index that remplissage later recovers from the selection.
            ListBox1.Items.Add(Variables.données_barres(bcl1).Numero)
        Next
        'remplissage de la listbox2 avec les numéros des charges puis des combinaisons
        For bcl1 = 1 To nombre_charges + nombre_combis
            ' Positions 1 to nombre_charges are loads and the rest are combinations; e.g. with 3
            ' loads and 2 combinations, position 4 shows données_combis(1, 1), and remplissage
            ' uses this same 1-based position as the case index into resultats_contraintes.
            If bcl1 <= nombre_charges Then
                ListBox2.Items.Add(Variables.données_charges(bcl1).Numero)
            End If
            If bcl1 > nombre_charges Then
                ListBox2.Items.Add(Variables.données_combis(bcl1 - nombre_charges, 1))
            End If
        Next

        'sélection de toutes les barres de la listebox1 et "nombre_selections_barre" :
        For bcl1 = 1 To Variables.nombre_barres
            ' ListBox indices are zero-based, hence bcl1 - 1; each call fires SelectedIndexChanged
            ' while chargement is True.
            ListBox1.SetSelected(bcl1 - 1, True)
        Next
        nombre_selections_barre = Variables.nombre_barres

        'sélection de toutes les charges de la listebox2 et "nombre_selections_cas" :
        For bcl1 = 1 To nombre_charges + nombre_combis
            ListBox2.SetSelected(bcl1 - 1, True)
        Next
        nombre_selections_cas = nombre_charges + nombre_combis

        ' Only the displayed text; the first 2 decimals come from choix_precision_utilisateur
        ' being 0, not from reading this box.
        TextBox1.Text = "2"

        ' Rows must exist before formatage runs, because it only touches columns while looping
        ' over rows.
        Call remplissage()
        Call formatage()

        chargement = True

    End Sub

    ''' <summary>
    ''' A negative entry returns to two decimals; a non-numeric entry makes CInt throw.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click

        'prise en compte de la précision choisie puis remplissage du tableau

        If Val(TextBox1.Text) < 0 Then
            ' Val reads only the leading number of the text ("3.7" gives 3.7, "3,5" gives 3), so
            ' both the negative test and the precision come from that prefix.
            choix_precision_utilisateur = 0
            Call remplissage()
            Call formatage()
        Else
            ' CInt rounds to the nearest integer, so "3.7" becomes 4 decimals and the format
            ' "0.0000".
            precision = CInt(Val(TextBox1.Text))
            choix_precision_utilisateur = 1
            Call remplissage()
            Call formatage()
        End If

    End Sub

    ''' <summary>
    ''' Builds "0." followed by precision zeros (precision 3 gives "0.000") and sets it on every
    ''' column from index 3 on, replacing the "0.00" given to ratio columns at load, while bar, node
    ''' and case (0 to 2) keep theirs. The format depends only on the column, so the row loop
    ''' repeats the same assignment; with no rows, nothing is reformatted.
    ''' </summary>
    Private Sub formatage()

        Dim bcl1, bcl2, bcl3 As Integer
        Dim chaine_formatage As String
        For bcl1 = 0 To Tableau_résultats_contraintes.RowCount - 1

            For bcl2 = 0 To Tableau_résultats_contraintes.ColumnCount - 1

                'mise en forme des champs du tableaux des résultats
                If choix_precision_utilisateur <> 1 Then
                    ' Applies the two-decimal default whenever no user value is active; this also
                    ' changes the precision later sent to the export.
                    precision = 2
                End If

                bcl3 = 0
                chaine_formatage = "0."
                While bcl3 < precision
                    bcl3 = bcl3 + 1
                    chaine_formatage = chaine_formatage & "0"
                End While

                If bcl2 >= 3 Then
                    Tableau_résultats_contraintes.Columns(bcl2).DefaultCellStyle.Format = chaine_formatage
                End If

            Next bcl2
        Next bcl1

    End Sub

    Private Sub remplissage()

        Dim num_barre As Integer
        Dim num_cas As Integer
        Dim bcl2 As Integer

        'actualisation
        nombre_selections_barre = ListBox1.SelectedItems.Count
        ' With nothing selected in either list, the row count set next becomes 0 and the fill
        ' loops do not run.
        nombre_selections_cas = ListBox2.SelectedItems.Count

        'redimensionnement du tableau des résultats
        Tableau_résultats_contraintes.RowCount = nombre_selections_barre * 2 * nombre_selections_cas

        'remplissage du tableau des résultats (opération lente)

        Dim Lig = -1

        'balayage des barres
        For bcl1 = 1 To nombre_selections_barre

            'conversion du numéro de la barre sélectionnée en son index (numéro) de barre
            num_barre = ListBox1.Items.IndexOf(ListBox1.SelectedItems(bcl1 - 1)) + 1

            'balayage des charges pour la barre "bcl1 ("num_barre")
            For bcl2 = 1 To nombre_selections_cas

                'conversion du numéro du cas sélectionné en son index (numéro) de cas
                num_cas = ListBox2.Items.IndexOf(ListBox2.SelectedItems(bcl2 - 1)) + 1

                'ligne 1 : noeud "I"
                Lig = Lig + 1

                ' Items.IndexOf returns the first item equal to the selected number, and its
                ' position + 1 is the bar index; two bars with the same number would both resolve
                ' to the first.
                Tableau_résultats_contraintes.Item(0, Lig).Value = Variables.resultats_contraintes(num_barre, 1, num_cas).Barre
                Tableau_résultats_contraintes.Item(1, Lig).Value = Variables.resultats_contraintes(num_barre, 1, num_cas).Noeud
                Tableau_résultats_contraintes.Item(2, Lig).Value = Variables.resultats_contraintes(num_barre, 1, num_cas).Cas
                Tableau_résultats_contraintes.Item(3, Lig).Value = Variables.resultats_contraintes(num_barre, 1, num_cas).Axial
                Tableau_résultats_contraintes.Item(4, Lig).Value = Variables.resultats_contraintes(num_barre, 1, num_cas).FlexionY
                Tableau_résultats_contraintes.Item(5, Lig).Value = Variables.resultats_contraintes(num_barre, 1, num_cas).FlexionZ
                Tableau_résultats_contraintes.Item(6, Lig).Value = Variables.resultats_contraintes(num_barre, 1, num_cas).CisaillementY
                Tableau_résultats_contraintes.Item(7, Lig).Value = Variables.resultats_contraintes(num_barre, 1, num_cas).CisaillementZ
                Tableau_résultats_contraintes.Item(8, Lig).Value = Variables.resultats_contraintes(num_barre, 1, num_cas).Torsion
                Tableau_résultats_contraintes.Item(9, Lig).Value = Variables.resultats_contraintes(num_barre, 1, num_cas).longi
                Tableau_résultats_contraintes.Item(10, Lig).Value = Variables.resultats_contraintes(num_barre, 1, num_cas).cisaillement
                Tableau_résultats_contraintes.Item(11, Lig).Value = Variables.resultats_contraintes(num_barre, 1, num_cas).Von_Mises

                'si la variable code est differente de "aucun", on remplit les colonnes "ratio" du tableau :
                If activation_code <> "aucun" Then
                    ' Ratios are copied unsigned on both ends, even though node J's stress
                    ' components are shown negated.
                    Tableau_résultats_contraintes.Item(12, Lig).Value = Variables.resultats_contraintes(num_barre, 1, num_cas).ratio_axial
                    Tableau_résultats_contraintes.Item(13, Lig).Value = Variables.resultats_contraintes(num_barre, 1, num_cas).ratio_flexion
                    Tableau_résultats_contraintes.Item(14, Lig).Value = Variables.resultats_contraintes(num_barre, 1, num_cas).ratio_cisaillement

                    If activation_code = "RCC-M" Then
                        Tableau_résultats_contraintes.Item(15, Lig).Value = Variables.resultats_contraintes(num_barre, 1, num_cas).ratio_20
                        Tableau_résultats_contraintes.Item(16, Lig).Value = Variables.resultats_contraintes(num_barre, 1, num_cas).ratio_21
                        Tableau_résultats_contraintes.Item(17, Lig).Value = Variables.resultats_contraintes(num_barre, 1, num_cas).ratio_22
                        ' Runs after columns 15 to 17 are written and receives the axial value as
                        ' displayed in column 3, which decides which of equations 20, 21 and 22
                        ' stay readable.
                        Call affichage_ratio20_21_22(Variables.resultats_contraintes(num_barre, 1, num_cas).ratio_axial, Lig, Variables.resultats_contraintes(num_barre, 1, num_cas).Axial)
                        Tableau_résultats_contraintes.Item(18, Lig).Value = Variables.resultats_contraintes(num_barre, 1, num_cas).ratio_max
                    End If

                    If activation_code = "CODETI" Then
                        ' For CODETI, the combined ratio goes to 15 and Ratio max to 16, matching
                        ' the columns created at load.
                        Tableau_résultats_contraintes.Item(15, Lig).Value = Variables.resultats_contraintes(num_barre, 1, num_cas).ratio_combine
                        Tableau_résultats_contraintes.Item(16, Lig).Value = Variables.resultats_contraintes(num_barre, 1, num_cas).ratio_max
                    End If

                End If

            Next bcl2

            'ligne 2 : noeud "J"
            For bcl2 = 1 To nombre_selections_cas

                'conversion du numéro du cas sélectionné en son index (numéro) de cas
                num_cas = ListBox2.Items.IndexOf(ListBox2.SelectedItems(bcl2 - 1)) + 1

                'ligne 2 : noeud "J" (signes inversés)
                Lig = Lig + 1

                ' Node-J rows reuse the node-I block's case order, and num_barre stays the one
                ' found for the current bar.
                Tableau_résultats_contraintes.Item(0, Lig).Value = Variables.resultats_contraintes(num_barre, 2, num_cas).Barre
                Tableau_résultats_contraintes.Item(1, Lig).Value = Variables.resultats_contraintes(num_barre, 2, num_cas).Noeud
                Tableau_résultats_contraintes.Item(2, Lig).Value = Variables.resultats_contraintes(num_barre, 2, num_cas).Cas
                ' Columns 3 to 8 (axial, bending, shear, torsion) are negated at node J, so a
                ' stored axial of 12.5 shows as -12.5; longi, cisaillement and Von_Mises (9 to 11)
                ' are copied as stored.
                Tableau_résultats_contraintes.Item(3, Lig).Value = -Variables.resultats_contraintes(num_barre, 2, num_cas).Axial
                Tableau_résultats_contraintes.Item(4, Lig).Value = -Variables.resultats_contraintes(num_barre, 2, num_cas).FlexionY
                Tableau_résultats_contraintes.Item(5, Lig).Value = -Variables.resultats_contraintes(num_barre, 2, num_cas).FlexionZ
                Tableau_résultats_contraintes.Item(6, Lig).Value = -Variables.resultats_contraintes(num_barre, 2, num_cas).CisaillementY
                Tableau_résultats_contraintes.Item(7, Lig).Value = -Variables.resultats_contraintes(num_barre, 2, num_cas).CisaillementZ
                Tableau_résultats_contraintes.Item(8, Lig).Value = -Variables.resultats_contraintes(num_barre, 2, num_cas).Torsion
                Tableau_résultats_contraintes.Item(9, Lig).Value = Variables.resultats_contraintes(num_barre, 2, num_cas).longi
                Tableau_résultats_contraintes.Item(10, Lig).Value = Variables.resultats_contraintes(num_barre, 2, num_cas).cisaillement
                Tableau_résultats_contraintes.Item(11, Lig).Value = Variables.resultats_contraintes(num_barre, 2, num_cas).Von_Mises

                'si la variable code est differente de "aucun", on remplit les colonnes "ratio" du tableau :
                If activation_code <> "aucun" Then
                    Tableau_résultats_contraintes.Item(12, Lig).Value = Variables.resultats_contraintes(num_barre, 2, num_cas).ratio_axial
                    Tableau_résultats_contraintes.Item(13, Lig).Value = Variables.resultats_contraintes(num_barre, 2, num_cas).ratio_flexion
                    Tableau_résultats_contraintes.Item(14, Lig).Value = Variables.resultats_contraintes(num_barre, 2, num_cas).ratio_cisaillement

                    If activation_code = "RCC-M" Then
                        Tableau_résultats_contraintes.Item(15, Lig).Value = Variables.resultats_contraintes(num_barre, 2, num_cas).ratio_20
                        Tableau_résultats_contraintes.Item(16, Lig).Value = Variables.resultats_contraintes(num_barre, 2, num_cas).ratio_21
                        Tableau_résultats_contraintes.Item(17, Lig).Value = Variables.resultats_contraintes(num_barre, 2, num_cas).ratio_22
                        ' The axial is negated here as well, so the equation choice matches the
                        ' sign shown in column 3.
                        Call affichage_ratio20_21_22(Variables.resultats_contraintes(num_barre, 2, num_cas).ratio_axial, Lig, -Variables.resultats_contraintes(num_barre, 2, num_cas).Axial)
                        Tableau_résultats_contraintes.Item(18, Lig).Value = Variables.resultats_contraintes(num_barre, 2, num_cas).ratio_max
                    End If

                    If activation_code = "CODETI" Then
                        Tableau_résultats_contraintes.Item(15, Lig).Value = Variables.resultats_contraintes(num_barre, 2, num_cas).ratio_combine
                        Tableau_résultats_contraintes.Item(16, Lig).Value = Variables.resultats_contraintes(num_barre, 2, num_cas).ratio_max
                    End If
                End If

            Next bcl2

        Next bcl1

    End Sub

    ''' <summary>
    ''' Passes the grid and the current precision, 2 unless the user applied another value, to
    ''' export_excel_resultats.
    ''' </summary>
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        'appel à l'export "EXCEL"
        Call export_excel_resultats(Tableau_résultats_contraintes, precision, "contraintes")

    End Sub

    ''' <summary>
    ''' Runs for each cell as it is painted; only Double values in columns 12 and up, Ratio max
    ''' included, are coloured: below 1 a white background, above 1 red, and exactly 1 keeps the
    ''' style already set.
    ''' </summary>
    Private Sub Tableau_résultats_contraintes_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles Tableau_résultats_contraintes.CellFormatting

        If TypeOf e.Value Is Double Then

            If e.ColumnIndex >= 12 And CDbl(e.Value) < 1 Then
                e.CellStyle.BackColor = Color.White

            End If
            If e.ColumnIndex >= 12 And CDbl(e.Value) > 1 Then
                e.CellStyle.BackColor = Color.Red
            End If

        End If

    End Sub

    ''' <summary>
    ''' Hides non-applicable RCC-M equations by turning their text white. With positive axial stress
    ''' and a ratio above 0.15 (e.g. ratio 0.4, axial 30), columns 15 and 16 show and 17 is hidden;
    ''' at most 0.15 only 17 shows; with negative axial only 16 shows. An axial of exactly 0 changes
    ''' nothing, so the row keeps whatever colours an earlier fill left; bcl3 is the grid row index.
    ''' </summary>
    Private Sub affichage_ratio20_21_22(ByVal ratio As Double, ByVal bcl3 As Integer, ByVal contrainte_axial As Double)

        'affichage correct des couleurs du ratio eq (20):
        If ratio > 0.15 And contrainte_axial > 0 Then
            Tableau_résultats_contraintes.Rows(bcl3).Cells(15).Style.ForeColor = Color.Black
            Tableau_résultats_contraintes.Rows(bcl3).Cells(16).Style.ForeColor = Color.Black
            Tableau_résultats_contraintes.Rows(bcl3).Cells(17).Style.ForeColor = Color.White
        End If
        If ratio <= 0.15 And contrainte_axial > 0 Then
            Tableau_résultats_contraintes.Rows(bcl3).Cells(15).Style.ForeColor = Color.White
            Tableau_résultats_contraintes.Rows(bcl3).Cells(16).Style.ForeColor = Color.White
            Tableau_résultats_contraintes.Rows(bcl3).Cells(17).Style.ForeColor = Color.Black
        End If
        If contrainte_axial < 0 Then
            Tableau_résultats_contraintes.Rows(bcl3).Cells(15).Style.ForeColor = Color.White
            Tableau_résultats_contraintes.Rows(bcl3).Cells(16).Style.ForeColor = Color.Black
            Tableau_résultats_contraintes.Rows(bcl3).Cells(17).Style.ForeColor = Color.White
        End If

    End Sub

    ''' <summary>
    ''' Rebuilds the rows on each selection change without rerunning formatage, because the column
    ''' formats persist across refills.
    ''' </summary>
    Private Sub ListBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox1.SelectedIndexChanged
        If chargement = True Then
            Call remplissage()
        End If
    End Sub

    ''' <summary>
    ''' Same rebuild for a change in the selected load cases or combinations.
    ''' </summary>
    Private Sub ListBox2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox2.SelectedIndexChanged
        If chargement = True Then
            Call remplissage()
        End If
    End Sub

    ''' <summary>
    ''' Closes the form without touching the shared result arrays.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

End Class
