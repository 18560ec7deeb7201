''' <summary>
''' Loads a calculation file into the shared node, bar, load and combination arrays. It reads a
''' temporary copy in the application folder line by line, one value per line. lecture_fichier reads
''' the header and takes the first character of the version line as the major version. That version
''' and the activation code decide which optional fields each record holds. The three private
''' routines keep reading from the same open file number 3, so they must run in the order
''' lecture_fichier calls them, before the file is closed. Older files keep combinations, base
''' plates and buckling data in trailing sections, and these routines map them onto the newer
''' layout.
''' </summary>
Module Lecture_calculs

    ''' <summary>
    ''' The file is read strictly in sequence and each field takes exactly one line. Every
    ''' conditional read below must match the file's layout for that version, or all later values
    ''' shift and a conversion usually fails into the Catch.
    ''' </summary>
    Sub lecture_fichier() '_________________________Lecture du fichier calcul__________________________'
        ouverture_fichier = True
        ' A copy left behind by an earlier read is removed first, because IO.File.Copy without
        ' overwrite throws when the target exists.
        If fichier_present(Application.StartupPath, "Garsavikprov.clp") Then IO.File.Delete(Application.StartupPath & "\Garsavikprov.clp")
        IO.File.Copy(chemin_fichier, Application.StartupPath & "\Garsavikprov.clp")
        Dim fichier_calcul_ouvert As String = Application.StartupPath & "\Garsavikprov.clp"
        ' All helper routines in this module read from file number 3, so they may only be called
        ' while this file is open.
        FileOpen(3, fichier_calcul_ouvert, OpenMode.Input)
        Try
            Dim input_line_delete As String
            ' The first line is a label and is discarded; input_line_delete skips section headings
            ' the same way throughout.
            input_line_delete = LineInput(3)
            Dim version_fichier_ouvert As String = LineInput(3)
            ' Only the first character is converted, so "7.2.1" is treated as major version 7;
            ' every version test here and in the helpers uses this digit.
            If CInt(version_fichier_ouvert.Substring(0, 1)) >= 5 Then
                ' From version 5 the header holds a skipped line and then the activation code.
                ' Older files get "aucun", which turns off every code-specific field below.
                input_line_delete = LineInput(3)
                activation_code = LineInput(3)
            Else
                activation_code = "aucun"
            End If
            ' From version 7 the CODETI stress value sits in the header; older CODETI files keep
            ' it at the end, where lecture_old_flambement reads it.
            If CInt(version_fichier_ouvert.Substring(0, 1)) >= 7 And activation_code = "CODETI" Then
                contrainte_codeti = LineInput(3)
            End If
            ' Version 8 adds one serviceability value, stored in a different variable depending on
            ' the active code.
            If CInt(version_fichier_ouvert.Substring(0, 1)) >= 8 And activation_code = "CODETI" Then
                ELS_CODETI = LineInput(3)
            End If
            If CInt(version_fichier_ouvert.Substring(0, 1)) >= 8 And activation_code = "RCC-M" Then
                ELS_RCCM = LineInput(3)
            End If
            input_line_delete = LineInput(3)
            nombre_noeuds = CInt(LineInput(3))
            ' The array is sized to the count and filled from index 1, so index 0 is unused. ReDim
            ' without Preserve drops data from any earlier read, and a count of 0 gives an empty
            ' loop.
            ReDim données_noeuds(nombre_noeuds)
            Dim i, j As Integer
            For i = 1 To nombre_noeuds
                données_noeuds(i).Numero = CInt(LineInput(3))
                données_noeuds(i).CoordX = CDbl(LineInput(3))
                données_noeuds(i).CoordY = CDbl(LineInput(3))
                données_noeuds(i).CoordZ = CDbl(LineInput(3))
                données_noeuds(i).Appui = CStr(LineInput(3))
                ' From version 7 each node carries its base plate block inline; versions 2 to 6
                ' store it later, and lecture_old_platine reads it.
                If CInt(version_fichier_ouvert.Substring(0, 1)) >= 7 Then
                    données_noeuds(i).normale_platine = CStr(LineInput(3))
                    données_noeuds(i).traction = CBool(LineInput(3))
                    données_noeuds(i).nombre_chevilles = CInt(LineInput(3))
                    données_noeuds(i).axe_chevilles = CStr(LineInput(3))
                    données_noeuds(i).axe_bord = CStr(LineInput(3))
                    données_noeuds(i).distance_bord_libre = CDbl(LineInput(3))
                    données_noeuds(i).l = CDbl(LineInput(3))
                    données_noeuds(i).h = CDbl(LineInput(3))
                    données_noeuds(i).a = CDbl(LineInput(3))
                    données_noeuds(i).b = CDbl(LineInput(3))
                    données_noeuds(i).ep = CDbl(LineInput(3))
                    ' Anchor and concrete fields are present only when a design code is active.
                    If activation_code <> "aucun" Then
                        données_noeuds(i).type_chevilles = CStr(LineInput(3))
                        données_noeuds(i).beton_fissure = CStr(LineInput(3))
                        données_noeuds(i).beton_durete = CStr(LineInput(3))
                        données_noeuds(i).beton_profondeur = CDbl(LineInput(3))
                        données_noeuds(i).pp = CBool(LineInput(3))
                    End If
                End If
            Next
            input_line_delete = LineInput(3)
            nombre_barres = CInt(LineInput(3))
            ReDim données_barres(nombre_barres)
            For i = 1 To nombre_barres
                données_barres(i).Numero = CInt(LineInput(3))
                données_barres(i).Noeud1 = CStr(LineInput(3))
                données_barres(i).Noeud2 = CStr(LineInput(3))
                données_barres(i).Profilé = CStr(LineInput(3))
                ' Versions up to 3, and exactly "4.0.0", store no end conditions, so the bar gets
                ' "Enc-Enc" without consuming a line.
                If CInt(version_fichier_ouvert.Substring(0, 1)) <= 3 Or version_fichier_ouvert = "4.0.0" Then
                    données_barres(i).Liaisons = "Enc-Enc"
                Else
                    données_barres(i).Liaisons = CStr(LineInput(3))
                End If
                données_barres(i).Matériau = CStr(LineInput(3))
                données_barres(i).Angle = CDbl(LineInput(3))
                ' From version 7 each bar stores the coefficient, then the length. Older files
                ' store them in the opposite order, in the section read by lecture_old_flambement.
                If CInt(version_fichier_ouvert.Substring(0, 1)) >= 7 And activation_code <> "aucun" Then '#LongueurFlambement
                    données_barres(i).coef_flamb = CDbl(LineInput(3))
                    données_barres(i).long_flamb = CDbl(LineInput(3))
                End If
                ' Two weld blocks of thirteen lines follow, with the same field order for the
                ' first and second set.
                If CInt(version_fichier_ouvert.Substring(0, 1)) >= 7 Then '#DonnéesDeSoudure
                    'SoudureCorniere1
                    données_barres(i).type1 = CStr(LineInput(3))
                    données_barres(i).nombre1 = CInt(LineInput(3))
                    données_barres(i).normale1 = CStr(LineInput(3))
                    données_barres(i).orientation1 = CStr(LineInput(3))
                    données_barres(i).l1 = CDbl(LineInput(3))
                    données_barres(i).h1 = CDbl(LineInput(3))
                    données_barres(i).a1 = CDbl(LineInput(3))
                    données_barres(i).b1 = CDbl(LineInput(3))
                    données_barres(i).apotheme1 = CDbl(LineInput(3))
                    données_barres(i).contrainte_adm_soudure1 = CDbl(LineInput(3))
                    données_barres(i).contrainte_adm_traction1 = CDbl(LineInput(3))
                    données_barres(i).contrainte_adm_cisaillement1 = CDbl(LineInput(3))
                    données_barres(i).diametre1 = CStr(LineInput(3))
                    'SoudureCorniere2
                    données_barres(i).type2 = CStr(LineInput(3))
                    données_barres(i).nombre2 = CInt(LineInput(3))
                    données_barres(i).normale2 = CStr(LineInput(3))
                    données_barres(i).orientation2 = CStr(LineInput(3))
                    données_barres(i).l2 = CDbl(LineInput(3))
                    données_barres(i).h2 = CDbl(LineInput(3))
                    données_barres(i).a2 = CDbl(LineInput(3))
                    données_barres(i).b2 = CDbl(LineInput(3))
                    données_barres(i).apotheme2 = CDbl(LineInput(3))
                    données_barres(i).contrainte_adm_soudure2 = CDbl(LineInput(3))
                    données_barres(i).contrainte_adm_traction2 = CDbl(LineInput(3))
                    données_barres(i).contrainte_adm_cisaillement2 = CDbl(LineInput(3))
                    données_barres(i).diametre2 = CStr(LineInput(3))
                End If
            Next
            input_line_delete = LineInput(3)
            nombre_charges = CInt(LineInput(3))
            ReDim données_charges(nombre_charges)
            For i = 1 To nombre_charges
                données_charges(i).Numero = CInt(LineInput(3))
                données_charges(i).Nom = CStr(LineInput(3))
                données_charges(i).Type = CStr(LineInput(3))
                ' In versions up to 2, acceleration loads have no location line and apply to
                ' "tout".
                If CInt(version_fichier_ouvert.Substring(0, 1)) <= 2 And données_charges(i).Type = "Accélération" Then
                    données_charges(i).Localisation = "tout"
                Else
                    données_charges(i).Localisation = CStr(LineInput(3))
                End If
                données_charges(i).FX = CDbl(LineInput(3))
                ' The number of component lines depends on the type. Thermal expansion stores only
                ' FX, and "Nodal" stores FX, FY, FZ, MX, MY, MZ (six lines). Every other type
                ' stores FX, FY, FZ.
                If données_charges(i).Type <> "Dilatation thermique" Then
                    données_charges(i).FY = CDbl(LineInput(3))
                    données_charges(i).FZ = CDbl(LineInput(3))
                End If
                If données_charges(i).Type = "Nodal" Then
                    données_charges(i).MX = CDbl(LineInput(3))
                    données_charges(i).MY = CDbl(LineInput(3))
                    données_charges(i).MZ = CDbl(LineInput(3))
                End If
                ' From version 7, with a code active, each load stores its level inline; older
                ' files keep levels in the section read by lecture_old_flambement.
                If CInt(version_fichier_ouvert.Substring(0, 1)) >= 7 And activation_code <> "aucun" Then '#NiveauCharge
                    données_charges(i).niveau = CStr(LineInput(3))
                End If
            Next

            If CInt(version_fichier_ouvert.Substring(0, 1)) >= 7 Then
                input_line_delete = LineInput(3)
                nombre_combis = CInt(LineInput(3))
                nombre_colonnes_dans_combis = CInt(LineInput(3))
                ' The matrix is filled from (1,1), row by row, with one line of text per cell.
                ReDim données_combis(nombre_combis, nombre_colonnes_dans_combis)
                For i = 1 To nombre_combis
                    For j = 1 To nombre_colonnes_dans_combis
                        données_combis(i, j) = LineInput(3)
                    Next
                Next
            Else
                ' Pre-7 combination sections may lack the level column, so
                ' lecture_old_combinaisons sizes the matrix for it.
                lecture_old_combinaisons()
            End If

            ' Only versions 2 to 6 have this base plate section. It comes after the combinations
            ' and before the buckling data, so this call must stay between them.
            If version_fichier_ouvert.Substring(0, 1) <> "1" And CInt(version_fichier_ouvert.Substring(0, 1)) < 7 Then
                lecture_old_platine()
            End If

            ' This is the last section of pre-7 files. It uses nombre_combis and
            ' nombre_colonnes_dans_combis as set by lecture_old_combinaisons.
            If CInt(version_fichier_ouvert.Substring(0, 1)) < 7 Then
                lecture_old_flambement(version_fichier_ouvert)
            End If

        Catch
            ' Any read or conversion error, including a truncated file, stops reading here. The
            ' arrays keep whatever was filled before the failure.
            MsgBox("La lecture ne s'est pas passée correctement.")
        Finally
        End Try
        ' Closing and deleting the copy run after the Try, both on success and after the error
        ' message.
        FileClose(3)
        IO.File.Delete(Application.StartupPath & "\Garsavikprov.clp")
    End Sub

    ''' <summary>
    ''' Reads the pre-7 base plate section. After a skipped heading, a flag says whether plates were
    ''' saved. If so, one block follows for each node whose support is "Encastrement", in node
    ''' order, with the same fields as the version 7 inline block. Nodes with other supports consume
    ''' no lines.
    ''' </summary>
    Private Sub lecture_old_platine()
        Dim i As Integer
        Dim input_line_delete As String
        input_line_delete = LineInput(3)
        Dim platine_separee As Boolean = CBool(LineInput(3))
        If platine_separee = True Then
            input_line_delete = LineInput(3)
            For i = 1 To nombre_noeuds
                If données_noeuds(i).Appui = "Encastrement" Then
                    ' The block restates the node number, which overwrites the value read earlier.
                    données_noeuds(i).Numero = CInt(LineInput(3))
                    données_noeuds(i).normale_platine = CStr(LineInput(3))
                    données_noeuds(i).traction = CBool(LineInput(3))
                    données_noeuds(i).nombre_chevilles = CInt(LineInput(3))
                    données_noeuds(i).axe_chevilles = CStr(LineInput(3))
                    données_noeuds(i).axe_bord = CStr(LineInput(3))
                    données_noeuds(i).distance_bord_libre = CDbl(LineInput(3))
                    données_noeuds(i).l = CDbl(LineInput(3))
                    données_noeuds(i).h = CDbl(LineInput(3))
                    données_noeuds(i).a = CDbl(LineInput(3))
                    données_noeuds(i).b = CDbl(LineInput(3))
                    données_noeuds(i).ep = CDbl(LineInput(3))
                    If activation_code <> "aucun" Then
                        données_noeuds(i).type_chevilles = CStr(LineInput(3))
                        données_noeuds(i).beton_fissure = CStr(LineInput(3))
                        données_noeuds(i).beton_durete = CStr(LineInput(3))
                        données_noeuds(i).beton_profondeur = CDbl(LineInput(3))
                        données_noeuds(i).pp = CBool(LineInput(3))
                    End If
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Reads the trailing section of pre-7 files: automatic buckling data from version 5, then the
    ''' CODETI stress. The load, combination and bar arrays must already be sized, because it writes
    ''' into them.
    ''' </summary>
    Private Sub lecture_old_flambement(ByVal version_fichier_ouvert As String)
        Dim i As Integer
        Dim input_line_delete As String
        If CInt(version_fichier_ouvert.Substring(0, 1)) >= 5 Then
            input_line_delete = LineInput(3)
            Dim flambement_automatique As Boolean = CBool(LineInput(3))
            ' Levels and buckling lengths exist only when a code is active and automatic buckling
            ' was saved. Otherwise only the flag is consumed before the CODETI check.
            If activation_code <> "aucun" And flambement_automatique = True Then
                ReDim niveau_code(nombre_charges + nombre_combis)
                ' Loads and combinations share one numbered list, and each entry is a skipped
                ' label line followed by its level. With 3 loads and 2 combinations, i = 4 and 5
                ' write into the last column of combinations 1 and 2.
                For i = 1 To nombre_charges + nombre_combis
                    input_line_delete = LineInput(3)
                    If i <= nombre_charges Then
                        données_charges(i).niveau = CStr(LineInput(3))
                    End If
                    If i > nombre_charges Then
                        données_combis(i - nombre_charges, nombre_colonnes_dans_combis) = CStr(LineInput(3))
                    End If
                Next
                ' Each bar then has one entry: a skipped label, the buckling length, and then the
                ' coefficient.
                For i = 1 To nombre_barres
                    input_line_delete = LineInput(3)
                    données_barres(i).long_flamb = CDbl(LineInput(3))
                    données_barres(i).coef_flamb = CDbl(LineInput(3))
                Next
            End If
        End If
        ' Old CODETI files keep the stress value at the very end, whatever their version.
        If activation_code = "CODETI" Then
            contrainte_codeti = LineInput(3)
        End If
    End Sub

    ''' <summary>
    ''' Reads the pre-7 combination matrix. With a code active, one extra column is allocated beyond
    ''' the stored count. Only the stored columns are read, and the last one is left for the level
    ''' that lecture_old_flambement may fill.
    ''' </summary>
    Private Sub lecture_old_combinaisons()
        Dim i, j As Integer
        Dim input_line_delete As String
        Dim facteur_colonnes_dans_combis As Integer = 0
        If activation_code <> "aucun" Then facteur_colonnes_dans_combis = 1
        input_line_delete = LineInput(3)
        nombre_combis = CInt(LineInput(3))
        ' For example, 4 stored columns with a code active give 5 columns. The lines fill columns
        ' 1 to 4, and column 5 stays Nothing unless levels are read later.
        nombre_colonnes_dans_combis = CInt(LineInput(3)) + facteur_colonnes_dans_combis
        ReDim données_combis(nombre_combis, nombre_colonnes_dans_combis)
        For i = 1 To nombre_combis
            For j = 1 To nombre_colonnes_dans_combis
                ' Without a code, every allocated column is stored in the file and read.
                If activation_code = "aucun" Then
                    données_combis(i, j) = LineInput(3)
                ElseIf j <= nombre_colonnes_dans_combis - 1 Then
                    données_combis(i, j) = LineInput(3)
                End If
            Next
        Next

    End Sub

End Module
