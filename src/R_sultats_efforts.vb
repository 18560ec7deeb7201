' Shows the bar force results in a grid, with weld and bolt check values read from the shared
' resultats_efforts array. Rows are built per selected bar, per selected load case or combination,
' for middle index 1 and then 2. On load the form fills both list boxes from the shared bar, load
' and combination tables and selects everything. It then calls remplissage to build the rows and
' formatage to set decimal formats. Changing a list selection rebuilds the rows, the precision
' button rebuilds and reformats, and affiche_valeurs plus the CellFormatting handler colour cells
' by the connection type in column 9.
Option Explicit On
Public Class Résultats_efforts

    ''' <summary>
    ''' Number of decimals used by formatage; taken from TextBox1 when the user applies a value,
    ''' otherwise forced to 2 by formatage.
    ''' </summary>
    Dim precision As Integer
    ''' <summary>
    ''' Set to 1 after a non-negative precision is applied and to 0 after a negative one; any value
    ''' other than 1 makes formatage use 2 decimals.
    ''' </summary>
    Dim choix_precision_utilisateur As Integer
    Dim nombre_selections_barre As Integer
    Dim nombre_selections_cas As Integer
    ''' <summary>
    ''' Stays False during Load so that the SelectedIndexChanged events raised by SetSelected there
    ''' do not refill the grid once per item; it becomes True only after the first fill.
    ''' </summary>
    Dim chargement As Boolean = False

    Private Sub Résultats_Efforts_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.CenterToParent()
        Dim a As Integer

        ' Items are added in array order, so a list position plus one is the bar index into
        ' resultats_efforts, which remplissage relies on.
        For a = 1 To nombre_barres
            ListBox1.Items.Add(données_barres(a).Numero)
        Next

        ' Simple load cases come first, then combinations, so position nombre_charges + k is
        ' combination k; the third index of resultats_efforts must follow this same order.
        For a = 1 To nombre_charges + nombre_combis
            If (a <= nombre_charges) Then
                ListBox2.Items.Add(données_charges(a).Numero)
            End If
            If (a > nombre_charges) Then
                ListBox2.Items.Add(données_combis(a - nombre_charges, 1))
            End If
        Next

        ' Everything starts selected, so the first fill shows every bar with every case.
        For a = 1 To nombre_barres
            ListBox1.SetSelected(a - 1, True)
        Next
        nombre_selections_barre = nombre_barres

        For a = 1 To nombre_charges + nombre_combis
            ListBox2.SetSelected(a - 1, True)
        Next
        nombre_selections_cas = nombre_charges + nombre_combis

        TextBox1.Text = "2"

        ' Columns 16, 17, 18, 21, 22 and 23 are shown only when activation_code differs from
        ' "aucun"; columns 19 and 20 keep their designer visibility.
        For a = 16 To 23
            If a <> 19 And a <> 20 Then
                Tableau_résultats_efforts.Columns(a).Visible = IIf(activation_code <> "aucun", True, False)
            End If
        Next

        remplissage()
        formatage()

        chargement = True
    End Sub
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click

        ' Val reads the leading number of the text, so an empty or non-numeric entry gives 0 and
        ' is applied as zero decimals. A negative entry falls back to the default of 2. CInt
        ' rounds a fractional entry, e.g. "2.6" gives 3.
        If Val(TextBox1.Text) < 0 Then
            choix_precision_utilisateur = 0
            remplissage()
            formatage()
        Else
            precision = CInt(Val(TextBox1.Text))
            choix_precision_utilisateur = 1
            remplissage()
            formatage()
        End If

    End Sub
    ''' <summary>
    ''' Builds a custom numeric format of "0." followed by precision zeros, e.g. precision 3 gives
    ''' "0.000". It sets that format as the default style of every column except 0, 1, 2, 9, 10 and
    ''' 11.
    ''' </summary>
    Private Sub formatage()
        Dim ligne, colonne, i As Integer
        Dim decimalisation As String

        ' The work sits inside the row loop, so with zero rows (nothing selected in a list) no
        ' column format changes and precision is not reset to 2.
        For ligne = 0 To (Tableau_résultats_efforts.RowCount - 1)
            For colonne = 0 To (Tableau_résultats_efforts.ColumnCount - 1)
                If choix_precision_utilisateur <> 1 Then
                    precision = 2
                End If
                i = 0
                decimalisation = "0."
                Do While (i < precision)
                    i = i + 1
                    decimalisation = decimalisation & "0"
                Loop
                If colonne <> 0 And colonne <> 1 And colonne <> 2 And colonne <> 9 And colonne <> 10 And colonne <> 11 Then
                    Tableau_résultats_efforts.Columns(colonne).DefaultCellStyle.Format = decimalisation
                End If
            Next
        Next
    End Sub

    ''' <summary>
    ''' Rebuilds every row from the current list selections. Setting RowCount reuses existing rows
    ''' along with their cell styles, which is why affiche_valeurs restyles each row as it is
    ''' written.
    ''' </summary>
    Private Sub remplissage()

        Dim select_noeud As Integer
        Dim select_cas As Integer
        Dim ligne As Integer
        Dim indice_select_noeud As Integer
        Dim indice_select_cas As Integer

        nombre_selections_barre = ListBox1.SelectedItems.Count()
        nombre_selections_cas = ListBox2.SelectedItems.Count()

        ' Two rows per selected bar and selected case. For example, 2 bars and 3 cases give 12
        ' rows: for bar 1, rows 0-2 read middle index 1 and rows 3-5 read middle index 2; rows
        ' 6-11 repeat this for bar 2. An empty selection in either list gives 0 rows.
        Tableau_résultats_efforts.RowCount = (nombre_selections_barre * 2 * nombre_selections_cas)
        ' Starts at -1 because it is incremented before each row is written.
        ligne = -1

        For select_noeud = 1 To nombre_selections_barre
            ' IndexOf finds the selected value's position in the full list, and adding 1 gives the
            ' 1-based array index. If two items show the same value, IndexOf returns the first, so
            ' both use that item's data.
            indice_select_noeud = ListBox1.Items.IndexOf(ListBox1.SelectedItems(select_noeud - 1)) + 1

            For select_cas = 1 To nombre_selections_cas
                indice_select_cas = ListBox2.Items.IndexOf(ListBox2.SelectedItems(select_cas - 1)) + 1
                ligne = ligne + 1

                Tableau_résultats_efforts.Item(0, ligne).Value = resultats_efforts(indice_select_noeud, 1, indice_select_cas).Barre
                Tableau_résultats_efforts.Item(1, ligne).Value = resultats_efforts(indice_select_noeud, 1, indice_select_cas).Noeud
                Tableau_résultats_efforts.Item(2, ligne).Value = resultats_efforts(indice_select_noeud, 1, indice_select_cas).Cas

                Tableau_résultats_efforts.Item(3, ligne).Value = resultats_efforts(indice_select_noeud, 1, indice_select_cas).Fu
                Tableau_résultats_efforts.Item(4, ligne).Value = resultats_efforts(indice_select_noeud, 1, indice_select_cas).Fv
                Tableau_résultats_efforts.Item(5, ligne).Value = resultats_efforts(indice_select_noeud, 1, indice_select_cas).Fw

                ' Moments are divided by 1000 for display, while forces are shown as stored.
                Tableau_résultats_efforts.Item(6, ligne).Value = resultats_efforts(indice_select_noeud, 1, indice_select_cas).Mu / 1000
                Tableau_résultats_efforts.Item(7, ligne).Value = resultats_efforts(indice_select_noeud, 1, indice_select_cas).Mv / 1000
                Tableau_résultats_efforts.Item(8, ligne).Value = resultats_efforts(indice_select_noeud, 1, indice_select_cas).Mw / 1000

                Tableau_résultats_efforts.Item(9, ligne).Value = resultats_efforts(indice_select_noeud, 1, indice_select_cas).Type
                Tableau_résultats_efforts.Item(10, ligne).Value = resultats_efforts(indice_select_noeud, 1, indice_select_cas).nombre
                Tableau_résultats_efforts.Item(11, ligne).Value = resultats_efforts(indice_select_noeud, 1, indice_select_cas).apotheme
                Tableau_résultats_efforts.Item(12, ligne).Value = resultats_efforts(indice_select_noeud, 1, indice_select_cas).sigma_perp
                Tableau_résultats_efforts.Item(13, ligne).Value = resultats_efforts(indice_select_noeud, 1, indice_select_cas).to_perp
                Tableau_résultats_efforts.Item(14, ligne).Value = resultats_efforts(indice_select_noeud, 1, indice_select_cas).to_para
                Tableau_résultats_efforts.Item(15, ligne).Value = resultats_efforts(indice_select_noeud, 1, indice_select_cas).contrainte_soudure
                Tableau_résultats_efforts.Item(16, ligne).Value = resultats_efforts(indice_select_noeud, 1, indice_select_cas).contrainte_adm_soudure
                Tableau_résultats_efforts.Item(17, ligne).Value = resultats_efforts(indice_select_noeud, 1, indice_select_cas).ratio_soudure
                Tableau_résultats_efforts.Item(18, ligne).Value = resultats_efforts(indice_select_noeud, 1, indice_select_cas).diametre
                Tableau_résultats_efforts.Item(19, ligne).Value = resultats_efforts(indice_select_noeud, 1, indice_select_cas).traction
                Tableau_résultats_efforts.Item(20, ligne).Value = resultats_efforts(indice_select_noeud, 1, indice_select_cas).cisaillement

                ' A bolt ratio is shown only when its admissible stress is non-zero; otherwise 0.0
                ' is written in its place. The same rule applies to the shear ratio below.
                If resultats_efforts(indice_select_noeud, 1, indice_select_cas).contrainte_adm_traction <> 0.0 Then
                    Tableau_résultats_efforts.Item(21, ligne).Value = resultats_efforts(indice_select_noeud, 1, indice_select_cas).ratio_boulon_traction
                Else
                    Tableau_résultats_efforts.Item(21, ligne).Value = 0.0
                End If

                If resultats_efforts(indice_select_noeud, 1, indice_select_cas).contrainte_adm_cisaillement <> 0.0 Then
                    Tableau_résultats_efforts.Item(22, ligne).Value = resultats_efforts(indice_select_noeud, 1, indice_select_cas).ratio_boulon_cisaillement
                Else
                    Tableau_résultats_efforts.Item(22, ligne).Value = 0.0
                End If

                Tableau_résultats_efforts.Item(23, ligne).Value = resultats_efforts(indice_select_noeud, 1, indice_select_cas).ratio_boulon_combine

                ' Restyles this row for its own connection type, replacing the colours left from
                ' whatever the reused row showed before.
                affiche_valeurs(resultats_efforts(indice_select_noeud, 1, indice_select_cas).Type, ligne)

            Next

            ' Second pass over the same selected cases, this time for middle index 2. Forces and
            ' moments are shown with their sign reversed; all other values are copied unchanged.
            For select_cas = 1 To nombre_selections_cas

                indice_select_cas = ListBox2.Items.IndexOf(ListBox2.SelectedItems(select_cas - 1)) + 1
                ligne = ligne + 1

                Tableau_résultats_efforts.Item(0, ligne).Value = resultats_efforts(indice_select_noeud, 2, indice_select_cas).Barre
                Tableau_résultats_efforts.Item(1, ligne).Value = resultats_efforts(indice_select_noeud, 2, indice_select_cas).Noeud
                Tableau_résultats_efforts.Item(2, ligne).Value = resultats_efforts(indice_select_noeud, 2, indice_select_cas).Cas

                Tableau_résultats_efforts.Item(3, ligne).Value = -resultats_efforts(indice_select_noeud, 2, indice_select_cas).Fu
                Tableau_résultats_efforts.Item(4, ligne).Value = -resultats_efforts(indice_select_noeud, 2, indice_select_cas).Fv
                Tableau_résultats_efforts.Item(5, ligne).Value = -resultats_efforts(indice_select_noeud, 2, indice_select_cas).Fw

                Tableau_résultats_efforts.Item(6, ligne).Value = -resultats_efforts(indice_select_noeud, 2, indice_select_cas).Mu / 1000
                Tableau_résultats_efforts.Item(7, ligne).Value = -resultats_efforts(indice_select_noeud, 2, indice_select_cas).Mv / 1000
                Tableau_résultats_efforts.Item(8, ligne).Value = -resultats_efforts(indice_select_noeud, 2, indice_select_cas).Mw / 1000

                Tableau_résultats_efforts.Item(9, ligne).Value = resultats_efforts(indice_select_noeud, 2, indice_select_cas).Type
                Tableau_résultats_efforts.Item(10, ligne).Value = resultats_efforts(indice_select_noeud, 2, indice_select_cas).nombre
                Tableau_résultats_efforts.Item(11, ligne).Value = resultats_efforts(indice_select_noeud, 2, indice_select_cas).apotheme
                Tableau_résultats_efforts.Item(12, ligne).Value = resultats_efforts(indice_select_noeud, 2, indice_select_cas).sigma_perp
                Tableau_résultats_efforts.Item(13, ligne).Value = resultats_efforts(indice_select_noeud, 2, indice_select_cas).to_perp
                Tableau_résultats_efforts.Item(14, ligne).Value = resultats_efforts(indice_select_noeud, 2, indice_select_cas).to_para
                Tableau_résultats_efforts.Item(15, ligne).Value = resultats_efforts(indice_select_noeud, 2, indice_select_cas).contrainte_soudure
                Tableau_résultats_efforts.Item(16, ligne).Value = resultats_efforts(indice_select_noeud, 2, indice_select_cas).contrainte_adm_soudure
                Tableau_résultats_efforts.Item(17, ligne).Value = resultats_efforts(indice_select_noeud, 2, indice_select_cas).ratio_soudure
                Tableau_résultats_efforts.Item(18, ligne).Value = resultats_efforts(indice_select_noeud, 2, indice_select_cas).diametre
                Tableau_résultats_efforts.Item(19, ligne).Value = resultats_efforts(indice_select_noeud, 2, indice_select_cas).traction
                Tableau_résultats_efforts.Item(20, ligne).Value = resultats_efforts(indice_select_noeud, 2, indice_select_cas).cisaillement

                If resultats_efforts(indice_select_noeud, 2, indice_select_cas).contrainte_adm_traction <> 0.0 Then
                    Tableau_résultats_efforts.Item(21, ligne).Value = resultats_efforts(indice_select_noeud, 2, indice_select_cas).ratio_boulon_traction
                Else
                    Tableau_résultats_efforts.Item(21, ligne).Value = 0.0
                End If

                If resultats_efforts(indice_select_noeud, 2, indice_select_cas).contrainte_adm_cisaillement <> 0.0 Then
                    Tableau_résultats_efforts.Item(22, ligne).Value = resultats_efforts(indice_select_noeud, 2, indice_select_cas).ratio_boulon_cisaillement
                Else
                    Tableau_résultats_efforts.Item(22, ligne).Value = 0.0
                End If

                Tableau_résultats_efforts.Item(23, ligne).Value = resultats_efforts(indice_select_noeud, 2, indice_select_cas).ratio_boulon_combine

                affiche_valeurs(resultats_efforts(indice_select_noeud, 2, indice_select_cas).Type, ligne)

            Next
        Next

    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        ' Exports with the current precision field, which holds the user's value or the 2 set by
        ' formatage. It is still 0 only if formatage has never run with rows present.
        export_excel_resultats(Tableau_résultats_efforts, precision, "efforts")
    End Sub

    ''' <summary>
    ''' Selection changes refill the rows but do not call formatage again. The earlier formats still
    ''' apply because they belong to the columns, not the rows.
    ''' </summary>
    Private Sub ListBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox1.SelectedIndexChanged
        If chargement = True Then
            remplissage()
        End If
    End Sub

    Private Sub ListBox2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox2.SelectedIndexChanged
        If chargement = True Then
            remplissage()
        End If
    End Sub


    ''' <summary>
    ''' Hides values that do not apply to a connection type by painting the text white on white.
    ''' Bolt rows show columns 9-10 and 18-23, weld rows show 9-17, and an empty type hides 9-23.
    ''' Any other type string leaves the row's current styles as they are.
    ''' </summary>
    Private Sub affiche_valeurs(ByVal type_liaison As String, ByVal ligne As Integer)

        Dim col As Integer

        If type_liaison = "Boulons" Then


            Tableau_résultats_efforts.Rows(ligne).Cells(9).Style.BackColor = Color.Yellow
            Tableau_résultats_efforts.Rows(ligne).Cells(9).Style.ForeColor = Color.Black
            Tableau_résultats_efforts.Rows(ligne).Cells(10).Style.BackColor = Color.Yellow
            Tableau_résultats_efforts.Rows(ligne).Cells(10).Style.ForeColor = Color.Black


            For col = 11 To 17

                Tableau_résultats_efforts.Rows(ligne).Cells(col).Style.BackColor = Color.White
                Tableau_résultats_efforts.Rows(ligne).Cells(col).Style.ForeColor = Color.White

            Next

            For col = 18 To 23

                Tableau_résultats_efforts.Rows(ligne).Cells(col).Style.BackColor = Color.Yellow
                Tableau_résultats_efforts.Rows(ligne).Cells(col).Style.ForeColor = Color.Black

            Next

        End If

        If type_liaison = "Soudures" Then

            Tableau_résultats_efforts.Rows(ligne).Cells(9).Style.BackColor = Color.Yellow
            Tableau_résultats_efforts.Rows(ligne).Cells(9).Style.ForeColor = Color.Black
            Tableau_résultats_efforts.Rows(ligne).Cells(10).Style.BackColor = Color.Yellow
            Tableau_résultats_efforts.Rows(ligne).Cells(10).Style.ForeColor = Color.Black


            For col = 11 To 17

                Tableau_résultats_efforts.Rows(ligne).Cells(col).Style.BackColor = Color.Yellow
                Tableau_résultats_efforts.Rows(ligne).Cells(col).Style.ForeColor = Color.Black

            Next

            For col = 18 To 23

                Tableau_résultats_efforts.Rows(ligne).Cells(col).Style.BackColor = Color.White
                Tableau_résultats_efforts.Rows(ligne).Cells(col).Style.ForeColor = Color.White

            Next

        End If

        If type_liaison = "" Then

            For col = 9 To 23

                Tableau_résultats_efforts.Rows(ligne).Cells(col).Style.BackColor = Color.White
                Tableau_résultats_efforts.Rows(ligne).Cells(col).Style.ForeColor = Color.White

            Next

        End If

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Changes only the rendered background of ratio cells that hold a Double: column 17 on weld
    ''' rows and columns 21-23 on bolt rows. Values below 1.0 turn yellow and values above 1.0 turn
    ''' red. A value of exactly 1.0 keeps the style set by affiche_valeurs. So the 0.0 written when
    ''' an admissible stress is zero shows yellow.
    ''' </summary>
    Private Sub Tableau_résultats_efforts_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles Tableau_résultats_efforts.CellFormatting

        Dim val As Double
        ' Cells whose value is not a Double are left with their normal formatting.
        If TypeOf e.Value Is Double Then
            val = CType(e.Value, Double)

            ' The connection type is read from column 9 of the same row, as a string.
            If CStr(Tableau_résultats_efforts.Item(9, e.RowIndex).Value()) = "Soudures" And e.ColumnIndex = 17 Then
                If val < 1.0 Then
                    e.CellStyle.BackColor = Color.Yellow
                End If
            End If

            If CStr(Tableau_résultats_efforts.Item(9, e.RowIndex).Value()) = "Soudures" And e.ColumnIndex = 17 Then
                If val > 1.0 Then
                    e.CellStyle.BackColor = Color.Red
                End If
            End If

            If CStr(Tableau_résultats_efforts.Item(9, e.RowIndex).Value()) = "Boulons" And (e.ColumnIndex = 21 Or e.ColumnIndex = 22 Or e.ColumnIndex = 23) Then
                If val < 1.0 Then
                    e.CellStyle.BackColor = Color.Yellow
                End If
            End If

            If CStr(Tableau_résultats_efforts.Item(9, e.RowIndex).Value()) = "Boulons" And (e.ColumnIndex = 21 Or e.ColumnIndex = 22 Or e.ColumnIndex = 23) Then
                If val > 1.0 Then
                    e.CellStyle.BackColor = Color.Red
                End If
            End If

        End If

    End Sub

End Class
