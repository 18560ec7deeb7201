' Reads the node, bar, load and combination grids into module-level arrays shared with the rest of
' the program. Support, material and profile data come from the database through the shared
' Mycommand. The calls need an order: nodes before bars, because bar lengths use node coordinates;
' nodes and bars before loads, because localisation is sized from both counts and "tout" lists
' them; and loads before combinations, because niveau_code starts with the load levels. The
' previous node and bar arrays are kept so that fields the grids do not hold carry over by number
' when a grid is read again.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports System.Data.OleDb

Module Données_récupération
    ''' <summary>
    ''' Holds the node array from before the latest read. Per-node fields are copied back from it by
    ''' matching Numero.
    ''' </summary>
    Dim sauvegarde_données_noeuds() As structure_noeuds
    ''' <summary>
    ''' Holds the bar array from before the latest read. Connection fields for both ends are copied
    ''' back from it by matching Numero.
    ''' </summary>
    Dim sauvegarde_données_barres() As structure_barres

    'écrit les noeuds dans le tableau de données
    Public Sub noeuds_récupération(ByVal Tableau As System.Windows.Forms.DataGridView)

        Dim compteur, j, va, ns As Integer
        Dim oledbdr As OleDbDataReader

        ' An InvalidCastException from any cell ends the read. Only the nodes read in full are
        ' kept.
        Try
            ' This must run before the ReDim below. The assignment makes the saved variable point
            ' at the current array, and the ReDim then gives données_noeuds a new one, so the old
            ' values stay reachable here. Nothing is saved on the first read.
            If données_noeuds IsNot Nothing Then
                 ReDim sauvegarde_données_noeuds(nombre_noeuds)
                sauvegarde_données_noeuds = données_noeuds
            End If

            ' Counting pass. With 5 rows of which one has columns 1 to 3 empty, nombre_noeuds is 4
            ' and the array covers indexes 0 to 4.
            nombre_noeuds = Tableau.RowCount
            ' A row counts as a node when at least one coordinate is filled. The same test below
            ' keeps compteur within nombre_noeuds. Arrays are used from index 1.
            For j = 1 To Tableau.RowCount
                If Tableau.Item(1, j - 1).Value Is Nothing And Tableau.Item(2, j - 1).Value Is Nothing And Tableau.Item(3, j - 1).Value Is Nothing Then
                    nombre_noeuds = nombre_noeuds - 1
                End If
            Next j
            ReDim données_noeuds(nombre_noeuds)
            compteur = 0

            For va = 1 To Tableau.RowCount
                ' Skipped rows do not advance compteur, so the array stays compact: filled rows 1,
                ' 3 and 4 become entries 1, 2 and 3.
                If Tableau.Item(1, va - 1).Value Is Nothing Then
                    If Tableau.Item(2, va - 1).Value IsNot Nothing Or Tableau.Item(3, va - 1).Value IsNot Nothing Then
                    Else : GoTo suite
                    End If
                End If

                compteur = compteur + 1

                With données_noeuds(compteur)
                    ' An empty number cell gives 0. Non-numeric text raises the
                    ' InvalidCastException handled at the end of the method.
                    .Numero = CInt(Tableau.Item(0, va - 1).Value)
                    ' An empty coordinate cell becomes 0. A filled cell is assigned as it stands
                    ' under Option Strict Off, so non-numeric text fails the cast.
                    .CoordX = VB.IIf(Tableau.Item(1, va - 1).Value IsNot Nothing, Tableau.Item(1, va - 1).Value, 0)
                    .CoordY = VB.IIf(Tableau.Item(2, va - 1).Value IsNot Nothing, Tableau.Item(2, va - 1).Value, 0)
                    .CoordZ = VB.IIf(Tableau.Item(3, va - 1).Value IsNot Nothing, Tableau.Item(3, va - 1).Value, 0)
                    .Appui = System.Convert.ToString(Tableau.Item(4, va - 1).Value)

                    ' OleDb binds ? placeholders by position, so the name given to the parameter
                    ' is only a label.
                    Mycommand.CommandText = "SELECT * FROM APPUIS WHERE Nom = ?"
                    Mycommand.Parameters.Clear()
                    Mycommand.Parameters.AddWithValue("Nom", System.Convert.ToString(Tableau.Item(4, va - 1).Value))
                    oledbdr = Mycommand.ExecuteReader()
                    Try
                        ' When several support rows match, the last one wins. When none match, the
                        ' blocking flags stay False and the stiffnesses stay 0 from the fresh
                        ' array.
                        Do While oledbdr.Read
                            ' Each flag is true when the stored text starts with "t" in either
                            ' case, so "True" gives True and "False" or "0" gives False.
                            .BlocageDX = oledbdr.GetValue(2).ToString.StartsWith("t", True, Nothing)
                            .BlocageDY = oledbdr.GetValue(3).ToString.StartsWith("t", True, Nothing)
                            .BlocageDZ = oledbdr.GetValue(4).ToString.StartsWith("t", True, Nothing)
                            .BlocageRX = oledbdr.GetValue(5).ToString.StartsWith("t", True, Nothing)
                            .BlocageRY = oledbdr.GetValue(6).ToString.StartsWith("t", True, Nothing)
                            .BlocageRZ = oledbdr.GetValue(7).ToString.StartsWith("t", True, Nothing)
                            .RaideurDX = CDbl(oledbdr.GetValue(8))
                            .RaideurDY = CDbl(oledbdr.GetValue(9))
                            .RaideurDZ = CDbl(oledbdr.GetValue(10))
                            ' Only the rotational stiffnesses are scaled: a stored 2.5 becomes
                            ' 2500. The translational ones are kept as stored.
                            .RaideurRX = CDbl(oledbdr.GetValue(11)) * 1000
                            .RaideurRY = CDbl(oledbdr.GetValue(12)) * 1000
                            .RaideurRZ = CDbl(oledbdr.GetValue(13)) * 1000
                        Loop

                    Finally
                        ' The reader is closed even when a cast fails, so Mycommand is free for
                        ' the next query.
                        oledbdr.Close()
                    End Try
                    Mycommand.Parameters.Clear()
                    If sauvegarde_données_noeuds IsNot Nothing Then
                        Try
                            ns = 1
                            ' The search starts at index 1. Or evaluates both sides, so once ns
                            ' passes UBound the array access throws before the bound test can stop
                            ' the loop. The empty handler leaves ns at UBound + 1.
                            Do Until .Numero = sauvegarde_données_noeuds(ns).Numero Or ns > UBound(sauvegarde_données_noeuds)
                                ns = ns + 1
                            Loop
                        Catch e As System.IndexOutOfRangeException
                        End Try
                        ' Copying happens only on a match. The key is the node number, not the row
                        ' position, so reordered rows keep their plate and anchor fields.
                        If ns <= UBound(sauvegarde_données_noeuds) Then
                            .normale_platine = sauvegarde_données_noeuds(ns).normale_platine
                            .traction = sauvegarde_données_noeuds(ns).traction
                            .nombre_chevilles = sauvegarde_données_noeuds(ns).nombre_chevilles
                            .axe_chevilles = sauvegarde_données_noeuds(ns).axe_chevilles
                            .axe_bord = sauvegarde_données_noeuds(ns).axe_bord
                            .distance_bord_libre = sauvegarde_données_noeuds(ns).distance_bord_libre
                            .l = sauvegarde_données_noeuds(ns).l
                            .h = sauvegarde_données_noeuds(ns).h
                            .a = sauvegarde_données_noeuds(ns).a
                            .b = sauvegarde_données_noeuds(ns).b
                            .ep = sauvegarde_données_noeuds(ns).ep
                            ' The code-specific anchor and concrete fields carry over only while a
                            ' code is active. With "aucun" they keep their default values.
                            If activation_code <> "aucun" Then
                                .type_chevilles = sauvegarde_données_noeuds(ns).type_chevilles
                                .beton_fissure = sauvegarde_données_noeuds(ns).beton_fissure
                                .beton_durete = sauvegarde_données_noeuds(ns).beton_durete
                                .beton_profondeur = sauvegarde_données_noeuds(ns).beton_profondeur
                                .pp = sauvegarde_données_noeuds(ns).pp
                            End If
                        End If
                    End If
                End With
suite:
            Next va

        Catch e As System.InvalidCastException
            ' compteur already counts the node whose cell failed, so one is subtracted. A failure
            ' on the third node gives nombre_noeuds = 2, and ReDim Preserve trims the array to
            ' indexes 0 to 2.
            nombre_noeuds = compteur - 1
            ReDim Preserve données_noeuds(nombre_noeuds)
        End Try
    End Sub

    Public Sub barres_récupération(ByVal Tableau As System.Windows.Forms.DataGridView)

        Dim indice_sauvegarde, i, j, compteur As Integer
        Dim oledbdr As OleDbDataReader

        Try
            ' This is the same save-before-replace step as for nodes. It must come before the
            ' ReDim of données_barres below.
            If données_barres IsNot Nothing Then
                 ReDim sauvegarde_données_barres(nombre_barres)
                sauvegarde_données_barres = données_barres
            End If

            ' A bar counts only when both node cells are filled, so a row with one missing end is
            ' dropped, unlike node rows, which need just one coordinate.
            nombre_barres = Tableau.RowCount
            For i = 1 To Tableau.RowCount
                If Tableau.Item(1, i - 1).Value Is Nothing OrElse Tableau.Item(2, i - 1).Value Is Nothing Then
                    nombre_barres -= 1
                End If
            Next i
            ReDim données_barres(nombre_barres)
            compteur = 0

            For j = 1 To Tableau.RowCount

                If Tableau.Item(1, j - 1).Value Is Nothing OrElse Tableau.Item(2, j - 1).Value Is Nothing Then Continue For

                compteur = compteur + 1

                ' The column list depends on the code: 6 columns for RCC-M, 5 for CODETI, 3 for
                ' "aucun". The reads below use the same indexes, so changing a list means changing
                ' the reads.
                If activation_code = "RCC-M" Then
                    Mycommand.CommandText = "SELECT YOUNG, VOLUMIQUE, POISSON, ELASTIQUE, RUPTURE, ADMISSIBLE FROM MATERIAU WHERE MATERIAU = ?"
                End If

                If activation_code = "CODETI" Then
                    Mycommand.CommandText = "SELECT YOUNG, VOLUMIQUE, POISSON, ELASTIQUE, RUPTURE FROM MATERIAU WHERE MATERIAU = ?"
                End If

                If activation_code = "aucun" Then
                    Mycommand.CommandText = "SELECT YOUNG, VOLUMIQUE, POISSON FROM MATERIAU WHERE MATERIAU = ?"
                End If

                Mycommand.Parameters.Clear()
                Mycommand.Parameters.AddWithValue("MATERIAU", System.Convert.ToString(Tableau.Item(5, j - 1).Value))
                oledbdr = Mycommand.ExecuteReader()
                Try
                    ' The last matching material row wins. With no match, the material values stay
                    ' 0.
                    Do While oledbdr.Read
                        données_barres(compteur).YOUNG = CDbl(oledbdr.GetValue(0))
                        ' VOLUMIQUE is divided by 1e9: a stored 7850 becomes 7.85e-6.
                        données_barres(compteur).VOLUMIQUE = CDbl(oledbdr.GetValue(1)) / (1000000000)
                        données_barres(compteur).POISSON = CDbl(oledbdr.GetValue(2))
                        ' Indexes 3 to 5 are read only when the query selected them, matching the
                        ' three column lists above.
                        If activation_code <> "aucun" Then
                            données_barres(compteur).ELASTIQUE = CDbl(oledbdr.GetValue(3))
                            données_barres(compteur).RUPTURE = CDbl(oledbdr.GetValue(4))
                            If activation_code = "RCC-M" Then
                                données_barres(compteur).ADMISSIBLE = CDbl(oledbdr.GetValue(5))
                            End If
                        End If
                    Loop
                Finally
                    oledbdr.Close()
                End Try

                ' Section data are looked up by the profile name in column 3. The last matching
                ' row wins.
                Mycommand.CommandText = "SELECT CODE_IMAGE, DIM_h, DIM_b, d, AX, AY, AZ, WY, WZ, J, IY, IZ, WT, WFY, WFZ FROM OMARO WHERE PROFILE = ?"
                Mycommand.Parameters.Clear()
                Mycommand.Parameters.AddWithValue("PROFILE", Tableau.Item(3, j - 1).Value.ToString)
                oledbdr = Mycommand.ExecuteReader()

                Do While oledbdr.Read
                    données_barres(compteur).code_image = CInt(oledbdr.GetValue(0))
                    données_barres(compteur).dim_h = CSng((oledbdr.GetValue(1)))
                    données_barres(compteur).dim_b = CSng((oledbdr.GetValue(2)))
                    données_barres(compteur).d = CSng((oledbdr.GetValue(3)))
                    données_barres(compteur).AX = CDbl(oledbdr.GetValue(4))
                    données_barres(compteur).AY = CDbl(oledbdr.GetValue(5))
                    données_barres(compteur).AZ = CDbl(oledbdr.GetValue(6))
                    données_barres(compteur).WY = CDbl(oledbdr.GetValue(7))
                    données_barres(compteur).WZ = CDbl(oledbdr.GetValue(8))
                    ' J, IY and IZ are scaled by 10000 and WT, WFY and WFZ by 1000: a stored 1.2
                    ' becomes 12000 or 1200.
                    données_barres(compteur).J = CDbl(oledbdr.GetValue(9)) * 10000
                    données_barres(compteur).IY = CDbl(oledbdr.GetValue(10)) * 10000
                    données_barres(compteur).IZ = CDbl(oledbdr.GetValue(11)) * 10000
                    données_barres(compteur).WT = CDbl(oledbdr.GetValue(12)) * 1000
                    données_barres(compteur).WFY = CDbl(oledbdr.GetValue(13)) * 1000
                    données_barres(compteur).WFZ = CDbl(oledbdr.GetValue(14)) * 1000
                Loop
                oledbdr.Close()
                Mycommand.Parameters.Clear()

                ' The grid values are written after the database values. Noeud1 and Noeud2 take
                ' the raw cell values under Option Strict Off.
                données_barres(compteur).Numero = CInt(Tableau.Item(0, j - 1).Value)
                données_barres(compteur).Noeud1 = Tableau.Item(1, j - 1).Value
                données_barres(compteur).Noeud2 = Tableau.Item(2, j - 1).Value
                données_barres(compteur).Profilé = Tableau.Item(3, j - 1).Value.ToString
                données_barres(compteur).Liaisons = Tableau.Item(4, j - 1).Value.ToString
                données_barres(compteur).Matériau = System.Convert.ToString(Tableau.Item(5, j - 1).Value)
                ' Angle is read as given in column 6. base_locale later treats it as degrees.
                données_barres(compteur).Angle = CDbl(Tableau.Item(6, j - 1).Value)


                ' The code then uses noeud1 and noeud2 as indexes into données_noeuds and treats
                ' -1 as absent, so nodes must be read first. For ends at (0,0,0) and (3,4,0) the
                ' length is 5. A missing end leaves longueur at 0.
                récupération_noeuds_barre(compteur)
                If noeud1 <> -1 And noeud2 <> -1 Then
                    données_barres(compteur).longueur = Math.Sqrt((données_noeuds(noeud2).CoordX - données_noeuds(noeud1).CoordX) ^ 2 + (données_noeuds(noeud2).CoordY - données_noeuds(noeud1).CoordY) ^ 2 + (données_noeuds(noeud2).CoordZ - données_noeuds(noeud1).CoordZ) ^ 2)
                End If
                If activation_code <> "aucun" Then
                    ' The buckling coefficient and length come from columns 8 and 9 only when a
                    ' code is active. Column 7 is not read here.
                    données_barres(compteur).coef_flamb = CDbl(Tableau.Item(8, j - 1).Value)
                    données_barres(compteur).long_flamb = CDbl(Tableau.Item(9, j - 1).Value)
                End If
                ' f is the smaller of the two ratios. With ELASTIQUE 235 and RUPTURE 360, "f1"
                ' gives min(156.67, 150) = 150. Any other setting leaves f at 0, and so does
                ' "aucun", where both material values stay 0.
                If contrainte_codeti = "f1" Then données_barres(compteur).f = Math.Min(données_barres(compteur).ELASTIQUE / 1.5, données_barres(compteur).RUPTURE / 2.4)
                If contrainte_codeti = "f2" Then données_barres(compteur).f = Math.Min(données_barres(compteur).ELASTIQUE / 1.6, données_barres(compteur).RUPTURE / 2.7)
                If contrainte_codeti = "f3" Then données_barres(compteur).f = Math.Min(données_barres(compteur).ELASTIQUE / 1.9, données_barres(compteur).RUPTURE / 3)

                If sauvegarde_données_barres IsNot Nothing Then
                    Try
                        indice_sauvegarde = 1
                        ' This is the same search as for nodes. An unmatched number ends in an
                        ' IndexOutOfRangeException that leaves indice_sauvegarde past UBound, and no
                        ' connection details are copied.
                        Do Until données_barres(compteur).Numero = sauvegarde_données_barres(indice_sauvegarde).Numero Or indice_sauvegarde > UBound(sauvegarde_données_barres)
                            indice_sauvegarde = indice_sauvegarde + 1
                        Loop
                    Catch e As System.IndexOutOfRangeException
                    End Try
                    ' Details for both ends are copied by bar number, so reordering rows keeps
                    ' them with their bar.
                    If indice_sauvegarde <= UBound(sauvegarde_données_barres) Then
                        données_barres(compteur).type1 = sauvegarde_données_barres(indice_sauvegarde).type1
                        données_barres(compteur).nombre1 = sauvegarde_données_barres(indice_sauvegarde).nombre1
                        données_barres(compteur).normale1 = sauvegarde_données_barres(indice_sauvegarde).normale1
                        données_barres(compteur).orientation1 = sauvegarde_données_barres(indice_sauvegarde).orientation1
                        données_barres(compteur).l1 = sauvegarde_données_barres(indice_sauvegarde).l1
                        données_barres(compteur).h1 = sauvegarde_données_barres(indice_sauvegarde).h1
                        données_barres(compteur).a1 = sauvegarde_données_barres(indice_sauvegarde).a1
                        données_barres(compteur).b1 = sauvegarde_données_barres(indice_sauvegarde).b1
                        données_barres(compteur).apotheme1 = sauvegarde_données_barres(indice_sauvegarde).apotheme1
                        données_barres(compteur).contrainte_adm_soudure1 = sauvegarde_données_barres(indice_sauvegarde).contrainte_adm_soudure1
                        données_barres(compteur).contrainte_adm_traction1 = sauvegarde_données_barres(indice_sauvegarde).contrainte_adm_traction1
                        données_barres(compteur).contrainte_adm_cisaillement1 = sauvegarde_données_barres(indice_sauvegarde).contrainte_adm_cisaillement1
                        données_barres(compteur).diametre1 = sauvegarde_données_barres(indice_sauvegarde).diametre1
                        données_barres(compteur).type2 = sauvegarde_données_barres(indice_sauvegarde).type2
                        données_barres(compteur).nombre2 = sauvegarde_données_barres(indice_sauvegarde).nombre2
                        données_barres(compteur).normale2 = sauvegarde_données_barres(indice_sauvegarde).normale2
                        données_barres(compteur).orientation2 = sauvegarde_données_barres(indice_sauvegarde).orientation2
                        données_barres(compteur).l2 = sauvegarde_données_barres(indice_sauvegarde).l2
                        données_barres(compteur).h2 = sauvegarde_données_barres(indice_sauvegarde).h2
                        données_barres(compteur).a2 = sauvegarde_données_barres(indice_sauvegarde).a2
                        données_barres(compteur).b2 = sauvegarde_données_barres(indice_sauvegarde).b2
                        données_barres(compteur).apotheme2 = sauvegarde_données_barres(indice_sauvegarde).apotheme2
                        données_barres(compteur).contrainte_adm_soudure2 = sauvegarde_données_barres(indice_sauvegarde).contrainte_adm_soudure2
                        données_barres(compteur).contrainte_adm_traction2 = sauvegarde_données_barres(indice_sauvegarde).contrainte_adm_traction2
                        données_barres(compteur).contrainte_adm_cisaillement2 = sauvegarde_données_barres(indice_sauvegarde).contrainte_adm_cisaillement2
                        données_barres(compteur).diametre2 = sauvegarde_données_barres(indice_sauvegarde).diametre2
                    End If
                End If

                ' This step comes after the copy, so under CODETI the weld stresses for both ends
                ' are always replaced by f, whatever was saved.
                If activation_code = "CODETI" Then
                    données_barres(compteur).contrainte_adm_soudure1 = données_barres(compteur).f
                    données_barres(compteur).contrainte_adm_soudure2 = données_barres(compteur).f
                End If

            Next j

            ' Vector setup runs once all bars and lengths are in place. indice_sauvegarde is
            ' reused here as the loop counter.
            For indice_sauvegarde = 1 To nombre_barres
                base_locale(indice_sauvegarde)
            Next indice_sauvegarde

        Catch e As System.InvalidCastException
        End Try
    End Sub

    Public Sub charges_récupération(ByVal Tableau As System.Windows.Forms.DataGridView)
        Dim j As Integer
        Dim i, compteur As Integer

        ' A load counts only when its location cell in column 3 is filled.
        nombre_charges = Tableau.RowCount
        For i = 1 To Tableau.RowCount
            If Tableau.Item(3, i - 1).Value Is Nothing Then
                nombre_charges -= 1
            End If
        Next i
        ReDim données_charges(nombre_charges)
        compteur = 0

        For j = 1 To Tableau.RowCount
            If Tableau.Item(3, j - 1).Value IsNot Nothing Then
                'ces tests permettent lorsque des enregistrements ont été détruit de réactualiser l'ordre des charges
                compteur = compteur + 1
                With données_charges(compteur)
                    .Numero = CInt(Tableau.Item(0, j - 1).Value)
                    .Nom = CStr(Tableau.Item(1, j - 1).Value)
                    .Type = CStr(Tableau.Item(2, j - 1).Value)
                    .Localisation = CStr(Tableau.Item(3, j - 1).Value)
                    ' lecture_valeur turns empty or unreadable cells into 0 instead of failing.
                    .FX = lecture_valeur(Tableau.Item(4, j - 1).Value)
                    ' A thermal expansion load reads only FX, so FY and FZ stay 0.
                    If .Type <> "Dilatation thermique" Then
                        .FY = lecture_valeur(Tableau.Item(5, j - 1).Value)
                        .FZ = lecture_valeur(Tableau.Item(6, j - 1).Value)
                    End If

                    ' Moments are read only for nodal loads. Other types keep MX, MY and MZ at 0.
                    If .Type = "Nodal" Then
                        .MX = lecture_valeur(Tableau.Item(7, j - 1).Value)
                        .MY = lecture_valeur(Tableau.Item(8, j - 1).Value)
                        .MZ = lecture_valeur(Tableau.Item(9, j - 1).Value)
                    End If

                    ' The level in column 10 is read only when a code is active.
                    If activation_code <> "aucun" Then .niveau = CStr(Tableau.Item(10, j - 1).Value)

                End With

            End If
        Next j

        ' The width must fit a "tout" location. With 3 loads, 5 nodes and 8 bars, the array spans
        ' (0..3, 0..8). This needs the node and bar counts from the earlier reads.
        ReDim localisation(nombre_charges, System.Math.Max(nombre_noeuds, nombre_barres))

        ' Each load's location text is expanded into its row of localisation.
        For j = 1 To nombre_charges
            analyse_chaine(j)
        Next j
    End Sub


    ''' <summary>
    ''' Nothing and "" give 0. Numeric text goes through CDbl with current-culture parsing, and a
    ''' Double is returned as is. Any other type, such as Integer or Decimal, gives 0 because no
    ''' branch assigns it. Non-numeric text throws InvalidCastException, which is swallowed, so 0 is
    ''' returned.
    ''' </summary>
    Private Function lecture_valeur(ByVal variable As Object) As Double
        Try
            If variable Is Nothing Then
                lecture_valeur = 0
                Exit Function
            End If
            If TypeOf (variable) Is String Then
                If CStr(variable) = "" Then
                    lecture_valeur = 0
                Else : lecture_valeur = CDbl(variable)
                End If
            End If
            If TypeOf (variable) Is Double Then lecture_valeur = CDbl(variable)
        Catch e As System.InvalidCastException
        End Try
    End Function

    Public Sub combis_récupération(ByVal Tableau As System.Windows.Forms.DataGridView)
        Dim i, compteur As Integer
        Dim j As Integer

        ' A combination row counts only when its first cell is filled.
        nombre_combis = Tableau.RowCount
        For i = 1 To Tableau.RowCount
            If Tableau.Item(0, i - 1).Value Is Nothing Then nombre_combis -= 1
        Next i
        nombre_colonnes_dans_combis = Tableau.ColumnCount - 1
        ReDim données_combis(nombre_combis, nombre_colonnes_dans_combis)
        compteur = 0

        For j = 1 To Tableau.RowCount
            If Tableau.Item(0, j - 1).Value IsNot Nothing Then
                compteur = compteur + 1
                ' Stored column i holds grid column i - 1, so the last grid column is not stored.
                ' With 6 grid columns, grid columns 0 to 4 go to 1 to 5.
                For i = 1 To nombre_colonnes_dans_combis
                    données_combis(compteur, i) = Tableau.Item(i - 1, j - 1).Value
                Next i
            End If
        Next j

        ' Levels for loads come first, then combinations. With 3 loads and 2 combinations, entries
        ' 1 to 3 come from données_charges and entries 4 to 5 from the last stored column of
        ' combination rows 1 and 2. This needs charges_récupération to have run. Under "aucun" the
        ' array is sized but left empty.
        ReDim niveau_code(nombre_charges + nombre_combis)
        If activation_code <> "aucun" Then
            For i = 1 To (nombre_charges + nombre_combis)
                If i <= nombre_charges Then
                    niveau_code(i) = données_charges(i).niveau
                Else
                    niveau_code(i) = données_combis(i - nombre_charges, nombre_colonnes_dans_combis)
                End If
            Next i
        End If
    End Sub

    ''' <summary>
    ''' Fills u, v and w for one bar from its end nodes, its length and its angle.
    ''' </summary>
    Private Sub base_locale(ByVal indice As Integer)
        'on vérifie que la barre existe bien, car ce sous-programme est appelé depuis le m_document pour tout tableau même vide
        If indice >= données_barres.Length Then Exit Sub

        Dim angle_radian, c1, c2, cxe, cye, cze, cxz, cyz, czz As Double
        ' Degrees are turned into radians. The factor is rounded to Single before the
        ' multiplication.
        angle_radian = données_barres(indice).Angle * CSng(System.Math.PI / 180)
        récupération_noeuds_barre(indice)
        If noeud1 = -1 Or noeud2 = -1 Then
            Exit Sub
        End If

        ' u becomes the unit vector from the first node to the second, using the length from
        ' barres_récupération. A zero length gives NaN or infinite components, not an exception.
        cxe = (données_noeuds(noeud2).CoordX - données_noeuds(noeud1).CoordX) / données_barres(indice).longueur
        cye = (données_noeuds(noeud2).CoordY - données_noeuds(noeud1).CoordY) / données_barres(indice).longueur
        cze = (données_noeuds(noeud2).CoordZ - données_noeuds(noeud1).CoordZ) / données_barres(indice).longueur

        ' When the bar is parallel to Z, its horizontal projection is zero and the direction below
        ' cannot be formed. v then comes from the angle alone: at angle 0, v = (0,1,0).
        If cxe = 0 And cye = 0 Then
            cxz = Math.Sin(angle_radian)
            cyz = Math.Cos(angle_radian)
            czz = 0
        Else
            ' (c1, c2) is the horizontal unit vector at a right angle to the bar's projection. For
            ' a bar along X, c1 = 0 and c2 = 1, so v = (0,1,0) at 0 degrees and v = (0,0,1) at 90
            ' degrees.
            c1 = -cye / (Math.Sqrt(Math.Pow(cxe, 2) + Math.Pow(cye, 2)))
            c2 = cxe / (Math.Sqrt(Math.Pow(cxe, 2) + Math.Pow(cye, 2)))
            cxz = c1 * Math.Cos(angle_radian) - Math.Sin(angle_radian) * cze * c2
            cyz = c1 * Math.Sin(angle_radian) * cze + c2 * Math.Cos(angle_radian)
            czz = Math.Sin(angle_radian) * (Math.Sqrt(Math.Pow(cxe, 2) + Math.Pow(cye, 2)))
        End If

        Dim cxx, cyx, czx As Double
        ' w is the cross product u × v. For a bar along X at angle 0 this gives (0,0,1), and at 90
        ' degrees (0,-1,0).
        cxx = cye * czz - cze * cyz
        cyx = cze * cxz - cxe * czz
        czx = cxe * cyz - cye * cxz

        ' The components are computed in Double and stored in Single.
        données_barres(indice).u.X = CSng(cxe)
        données_barres(indice).u.Y = CSng(cye)
        données_barres(indice).u.Z = CSng(cze)
        données_barres(indice).v.X = CSng(cxz)
        données_barres(indice).v.Y = CSng(cyz)
        données_barres(indice).v.Z = CSng(czz)
        données_barres(indice).w.X = CSng(cxx)
        données_barres(indice).w.Y = CSng(cyx)
        données_barres(indice).w.Z = CSng(czx)
    End Sub

    Private Sub analyse_chaine(ByVal i As Integer)
        'on vérifie que la charge existe bien, car ce sous-programme est appelé depuis le m_document pour tout tableau même vide
        If i >= données_charges.Length Then Exit Sub

        ' compteur starts at 0 on each call, so every load fills its own row from column 1.
        Dim j, compteur As Integer
        Dim chaine_partielle, caractere As String

        Try
            ' A location such as "3/7/12" fills localisation(i, 1..3) with 3, 7 and 12. The text
            ' after the last slash goes to compteur + 1, and columns not filled stay 0.
            If données_charges(i).Localisation <> "tout" Then
                chaine_partielle = ""
                For j = 1 To données_charges(i).Localisation.Length
                    caractere = données_charges(i).Localisation.Substring(j - 1, 1)
                    If caractere <> "/" Then
                        chaine_partielle = chaine_partielle & caractere
                    Else
                        compteur = compteur + 1
                        ' A non-numeric part ends the parse through the handler. For "3/x/5" only
                        ' 3 is stored, and a trailing slash as in "3/7/" keeps 3 and 7.
                        localisation(i, compteur) = CInt(chaine_partielle)
                        chaine_partielle = ""
                    End If
                Next j
                localisation(i, compteur + 1) = CInt(chaine_partielle)
            End If

            ' "tout" fills the row with every node number for a nodal load and with every bar
            ' number for any other type, in array order.
            If données_charges(i).Localisation = "tout" Then
                If données_charges(i).Type = "Nodal" Then
                    For j = 1 To nombre_noeuds
                        localisation(i, j) = données_noeuds(j).Numero
                    Next
                End If

                If données_charges(i).Type <> "Nodal" Then
                    For j = 1 To nombre_barres
                        localisation(i, j) = données_barres(j).Numero
                    Next
                End If
            End If
        Catch e As System.InvalidCastException
        End Try
    End Sub

End Module
