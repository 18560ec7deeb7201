''' <summary>
''' Shows, for each selected support node and each selected load case or combination, the reactions,
''' the plate tension and shear and, when activation_code is not "aucun", the anchor check values
''' and ratios. Load adds the check columns, fills both list boxes from the shared result arrays and
''' selects every item. It then calls remplissage and formatage, and only afterwards sets
''' chargement, so selection events fired during loading do not refill the grid. Later selection
''' changes rebuild the rows through remplissage. Button2 rebuilds the rows and reapplies the number
''' format. CellFormatting colours ratio cells against 1.
''' </summary>
Public Class Résultats_Réactions

    ''' <summary>
    ''' precision is the number of decimals shown; choix_precision_utilisateur is 1 only after
    ''' Button2 accepts a non-negative value, otherwise formatage forces 2.
    ''' </summary>
    Dim precision, choix_precision_utilisateur As Integer
    Dim nombre_selections_appui, nombre_selections_cas As Integer
    ''' <summary>
    ''' Guard read by both SelectedIndexChanged handlers; it stays False until Load has finished
    ''' selecting all items.
    ''' </summary>
    Dim chargement As Boolean = False

    Private Sub Résultats_Réactions_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim i As Integer

        CenterToParent()

        ' remplissage writes columns 0 to 9 in every case, so the grid already holds ten columns
        ' and the fifteen added here take indexes 10 to 24, as the width settings below assume.
        If activation_code <> "aucun" Then
            Tableau_résultats_réactions.Columns.Add("Bras_levier", "Bras levier (mm)")
            Tableau_résultats_réactions.Columns.Add("Longueur_diffusion", "Longueur diffusion (mm)")
            Tableau_résultats_réactions.Columns.Add("Contrainte_max", "σ platine max (MPa)")
            Tableau_résultats_réactions.Columns.Add("Ratio_platine", "Ratio platine")
            Tableau_résultats_réactions.Columns.Add("ELS_T", "ELS T")
            Tableau_résultats_réactions.Columns.Add("ELS_C", "ELS C")
            Tableau_résultats_réactions.Columns.Add("ELS_total", "ELS total")
            Tableau_résultats_réactions.Columns.Add("ELU_T_acier", "ELU T acier")
            Tableau_résultats_réactions.Columns.Add("ELU_T_extraction", "ELU T extraction")
            Tableau_résultats_réactions.Columns.Add("ELU_T_cone_béton", "ELU T cone béton")
            Tableau_résultats_réactions.Columns.Add("ELU_T_fendage", "ELU T fendage")
            Tableau_résultats_réactions.Columns.Add("ELU_C_acier", "ELU C acier")
            Tableau_résultats_réactions.Columns.Add("ELU_C_bord", "ELU C bord dalle")
            Tableau_résultats_réactions.Columns.Add("ELU_C_levier", "ELU C levier")
            Tableau_résultats_réactions.Columns.Add("ELU_total", "ELU total")
            Tableau_résultats_réactions.Columns(10).Width = 45
            Tableau_résultats_réactions.Columns(11).Width = 55
            Tableau_résultats_réactions.Columns(12).Width = 55
            Tableau_résultats_réactions.Columns(13).Width = 45
            Tableau_résultats_réactions.Columns(14).Width = 43
            Tableau_résultats_réactions.Columns(15).Width = 43
            Tableau_résultats_réactions.Columns(16).Width = 35
            Tableau_résultats_réactions.Columns(17).Width = 45
            Tableau_résultats_réactions.Columns(18).Width = 55
            Tableau_résultats_réactions.Columns(19).Width = 45
            Tableau_résultats_réactions.Columns(20).Width = 50
            Tableau_résultats_réactions.Columns(21).Width = 45
            Tableau_résultats_réactions.Columns(22).Width = 45
            Tableau_résultats_réactions.Columns(23).Width = 45
            Tableau_résultats_réactions.Columns(24).Width = 35

            ' Columns 10 to 13 (lever arm, diffusion length, plate stress, plate ratio) default to
            ' dark green, and the check ratios 14 to 24 default to dark blue.
            For i = 10 To 24
                Tableau_résultats_réactions.Columns(i).AutoSizeMode = DataGridViewAutoSizeColumnMode.None
                Tableau_résultats_réactions.Columns(i).Resizable = DataGridViewTriState.True
                If i <= 13 Then
                    Tableau_résultats_réactions.Columns(i).DefaultCellStyle.ForeColor = Color.DarkGreen
                End If
                If i > 13 Then
                    Tableau_résultats_réactions.Columns(i).DefaultCellStyle.ForeColor = Color.DarkBlue
                End If
            Next
        End If


        ' If the counts exceed the array bounds, the exception ends filling at that point and Load
        ' continues with partial lists and selections.
        Try
            For i = 1 To nombre_noeuds_bloques
                ' List index i-1 corresponds to row i of resultats_reactions; remplissage relies
                ' on this through IndexOf + 1.
                ListBox1.Items.Add(resultats_reactions(i, 1).Noeud)
            Next

            ' Load cases come first, then combinations. With 3 loads and 2 combinations, items 4
            ' and 5 come from données_combis(1,1) and (2,1), and list index + 1 is the case column
            ' of resultats_reactions.
            For i = 1 To nombre_charges + nombre_combis
                If i <= nombre_charges Then ListBox2.Items.Add(données_charges(i).Numero)
                If i > nombre_charges Then ListBox2.Items.Add(données_combis(i - nombre_charges, 1))
            Next

            For i = 1 To nombre_noeuds_bloques
                ListBox1.SetSelected(i - 1, True)
            Next
            nombre_selections_appui = nombre_noeuds_bloques

            For i = 1 To nombre_charges + nombre_combis
                ListBox2.SetSelected(i - 1, True)
            Next
            nombre_selections_cas = nombre_charges + nombre_combis
        Catch ex As IndexOutOfRangeException
        End Try

        ' Display only: choix_precision_utilisateur is still 0 here, so formatage uses 2 decimals
        ' whatever the box holds.
        TextBox1.Text = "2"

        remplissage()
        formatage()

        chargement = True

    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click

        ' A negative entry reverts to the default of 2 decimals. Val returns 0 for non-numeric
        ' text, so such text gives precision 0.
        If Val(TextBox1.Text) < 0 Then
            choix_precision_utilisateur = 0
            Call remplissage()
            Call formatage()
        Else
            precision = CInt(Val(TextBox1.Text))
            choix_precision_utilisateur = 1
            Call remplissage()
            Call formatage()
        End If

    End Sub

    ''' <summary>
    ''' Builds "0." followed by precision zeros (precision 3 gives "0.000") and sets it as the
    ''' column default for every column from index 2. The node and case columns 0 and 1 are left
    ''' unformatted. Because the work sits inside the row loop, a grid with no rows receives no
    ''' format.
    ''' </summary>
    Private Sub formatage()

        Dim i, j, k As Integer
        Dim chiffre_precision As String

        For i = 0 To Tableau_résultats_réactions.RowCount - 1
            For j = 0 To Tableau_résultats_réactions.ColumnCount - 1
                If choix_precision_utilisateur <> 1 Then
                    precision = 2
                End If
                k = 0
                chiffre_precision = "0."
                While k < precision
                    k = k + 1
                    chiffre_precision = chiffre_precision & "0"
                End While
                If j >= 2 Then
                    Tableau_résultats_réactions.Columns(j).DefaultCellStyle.Format = chiffre_precision
                End If
            Next
        Next

    End Sub

    ''' <summary>
    ''' Rebuilds every row as supports × cases in support-major order. For example, 2 supports and 3
    ''' cases give 6 rows, with bcl2 running from 0 to 5. An empty selection in either list gives 0
    ''' rows.
    ''' </summary>
    Private Sub remplissage()

        nombre_selections_appui = ListBox1.SelectedItems.Count
        nombre_selections_cas = ListBox2.SelectedItems.Count

        Tableau_résultats_réactions.RowCount = nombre_selections_appui * nombre_selections_cas

        Dim i, j, k, ii, jj, col As Integer
        Dim bcl2 As Integer = -1

        For j = 1 To nombre_selections_appui
            ' k is the 1-based row of the selected support in resultats_reactions.
            k = ListBox1.Items.IndexOf(ListBox1.SelectedItems(j - 1)) + 1

            i = 1
            ' Searches linearly for the node record with the same number. This requires every
            ' blocked node to exist in données_noeuds.
            While données_noeuds(i).Numero <> resultats_reactions(k, 1).Noeud
                i = i + 1
            End While

            For ii = 1 To nombre_selections_cas
                jj = ListBox2.Items.IndexOf(ListBox2.SelectedItems(ii - 1)) + 1

                bcl2 = bcl2 + 1
                Tableau_résultats_réactions.Item(0, bcl2).Value = resultats_reactions(k, jj).Noeud
                Tableau_résultats_réactions.Item(1, bcl2).Value = resultats_reactions(k, jj).Cas
                Tableau_résultats_réactions.Item(2, bcl2).Value = resultats_reactions(k, jj).FX
                Tableau_résultats_réactions.Item(3, bcl2).Value = resultats_reactions(k, jj).FY
                Tableau_résultats_réactions.Item(4, bcl2).Value = resultats_reactions(k, jj).FZ
                ' Forces are shown as stored, while the three moments are divided by 1000.
                Tableau_résultats_réactions.Item(5, bcl2).Value = resultats_reactions(k, jj).MX / 1000
                Tableau_résultats_réactions.Item(6, bcl2).Value = resultats_reactions(k, jj).MY / 1000
                Tableau_résultats_réactions.Item(7, bcl2).Value = resultats_reactions(k, jj).MZ / 1000

                ' A node without a plate normal gets zeros painted white, which hides them. Only
                ' columns 8 and 9 are written when the check columns do not exist.
                If données_noeuds(i).normale_platine = "" Then
                    For col = 8 To 24
                        If (col <= 9) Or (col >= 10 And activation_code <> "aucun") Then
                            Tableau_résultats_réactions.Item(col, bcl2).Value = 0.0#
                            Tableau_résultats_réactions.Rows(bcl2).Cells(col).Style.ForeColor = Color.White
                        End If
                    Next
                End If

                ' Colours are reset per cell because a grid row index may previously have held a
                ' hidden (white) node after the selection changed.
                If données_noeuds(i).normale_platine <> "" Then
                    Tableau_résultats_réactions.Rows(bcl2).Cells(8).Style.ForeColor = Color.Black
                    Tableau_résultats_réactions.Rows(bcl2).Cells(9).Style.ForeColor = Color.Black
                    Tableau_résultats_réactions.Item(8, bcl2).Value = resultats_reactions(k, jj).traction_max
                    Tableau_résultats_réactions.Item(9, bcl2).Value = resultats_reactions(k, jj).cisaillement_max

                    If activation_code <> "aucun" Then
                        For col = 10 To 24
                            If col >= 10 And col <= 13 Then
                                Tableau_résultats_réactions.Rows(bcl2).Cells(col).Style.ForeColor = Color.DarkGreen
                            End If
                            If col > 13 Then
                                Tableau_résultats_réactions.Rows(bcl2).Cells(col).Style.ForeColor = Color.DarkBlue
                            End If
                        Next
                        Tableau_résultats_réactions.Item(10, bcl2).Value = resultats_reactions(k, jj).bras_levier
                        Tableau_résultats_réactions.Item(11, bcl2).Value = resultats_reactions(k, jj).longueur_diffusion
                        Tableau_résultats_réactions.Item(12, bcl2).Value = resultats_reactions(k, jj).totale_calcul
                        ' The plate ratio is computed here as calculated over allowable total, not
                        ' read from the results.
                        Tableau_résultats_réactions.Item(13, bcl2).Value = resultats_reactions(k, jj).totale_calcul / resultats_reactions(k, jj).totale_adm
                        Tableau_résultats_réactions.Item(14, bcl2).Value = resultats_reactions(k, jj).rtels
                        Tableau_résultats_réactions.Item(15, bcl2).Value = resultats_reactions(k, jj).rcels
                        Tableau_résultats_réactions.Item(16, bcl2).Value = resultats_reactions(k, jj).rels
                        Tableau_résultats_réactions.Item(17, bcl2).Value = resultats_reactions(k, jj).rt1elu
                        Tableau_résultats_réactions.Item(18, bcl2).Value = resultats_reactions(k, jj).rt2elu
                        Tableau_résultats_réactions.Item(19, bcl2).Value = resultats_reactions(k, jj).rt3elu
                        Tableau_résultats_réactions.Item(20, bcl2).Value = resultats_reactions(k, jj).rt4elu
                        Tableau_résultats_réactions.Item(21, bcl2).Value = resultats_reactions(k, jj).rc1elu
                        Tableau_résultats_réactions.Item(22, bcl2).Value = resultats_reactions(k, jj).rc2elu
                        Tableau_résultats_réactions.Item(23, bcl2).Value = resultats_reactions(k, jj).rc3elu
                        Tableau_résultats_réactions.Item(24, bcl2).Value = resultats_reactions(k, jj).relu
                        ' Runs after the dark blue reset above, so it can hide whichever of the
                        ' ELS or ELU groups does not apply to this case.
                        Call affiche_ratio(niveau_code(jj), bcl2)
                    End If

                End If
            Next
        Next

    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click

        ' Exports using the precision last set by Button2 or formatage.
        Export.export_excel_resultats(Tableau_résultats_réactions, precision, "réactions")

    End Sub

    Private Sub ListBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox1.SelectedIndexChanged

        ' Only the rows are rebuilt. Column formats set earlier by formatage remain on the
        ' columns.
        If chargement = True Then remplissage()

    End Sub

    Private Sub ListBox2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox2.SelectedIndexChanged

        If chargement = True Then remplissage()

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        Close()

    End Sub

    ''' <summary>
    ''' In VB, And binds tighter than Or, so each test reads (level And setting) Or (level And
    ''' setting). "0AB" and "normal" cases follow ELS_RCCM or ELS_CODETI, while C, D and
    ''' "exceptionnel" always show ELU. Any other level keeps all ratios 14 to 24 visible.
    ''' </summary>
    Private Sub affiche_ratio(ByVal niveau As String, ByVal bcl3 As Integer)

        Dim i As Integer

        ' ELS case: columns 14 to 16 stay visible, and the ELU columns 17 to 24 are painted white.
        If niveau = "0AB" And ELS_RCCM = "ELS" Or niveau = "normal" And ELS_CODETI = "ELS" Then
            For i = 14 To 16
                Tableau_résultats_réactions.Rows(bcl3).Cells(i).Style.ForeColor = Color.DarkBlue
            Next
            For i = 17 To 24
                Tableau_résultats_réactions.Rows(bcl3).Cells(i).Style.ForeColor = Color.White
            Next
        End If

        ' ELU case: the ELS columns are painted white and the ELU columns are shown.
        If niveau = "C" Or niveau = "D" Or niveau = "exceptionnel" Or niveau = "0AB" And ELS_RCCM = "ELU" Or niveau = "normal" And ELS_CODETI = "ELU" Then
            For i = 14 To 16
                Tableau_résultats_réactions.Rows(bcl3).Cells(i).Style.ForeColor = Color.White
            Next
            For i = 17 To 24
                Tableau_résultats_réactions.Rows(bcl3).Cells(i).Style.ForeColor = Color.DarkBlue
            Next
        End If

    End Sub

    ''' <summary>
    ''' Applies only to Double values in columns from 13 on. Above 1 the cell turns red and below 1
    ''' it turns white. A value of exactly 1 keeps its current background.
    ''' </summary>
    Private Sub Tableau_résultats_réactions_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles Tableau_résultats_réactions.CellFormatting

        If TypeOf e.Value Is Double Then

            If e.ColumnIndex >= 13 And CDbl(e.Value) < 1 Then
                e.CellStyle.BackColor = Color.White
            End If
            If e.ColumnIndex >= 13 And CDbl(e.Value) > 1 Then
                e.CellStyle.BackColor = Color.Red
            End If

        End If

    End Sub

End Class
